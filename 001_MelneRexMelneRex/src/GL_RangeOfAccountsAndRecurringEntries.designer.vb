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
		Set(ByVal value As Double?)
			' Object.Equals treats two Nothing values as equal and Nothing against a number as
			' different. Assigning the same value therefore raises no events and does not mark the
			' record as changed.
			If (Not Object.Equals(Me._CurrentAssets, value)) Then
				' Changing is raised before the field is written so the LINQ to SQL change tracker
				' can copy the original values first. If this came after the assignment, the saved
				' original would already hold the new value and the row might not be seen as
				' modified.
				Me.SendPropertyChanging()
				Me._CurrentAssets = value
				Me.SendPropertyChanged("CurrentAssets")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FixedAssets", DbType:="Float")>  _
	Public Property FixedAssets() As System.Nullable(Of Double)
		Get
			Return Me._FixedAssets
		End Get
		Set(ByVal value As Double?)
			If (Not Object.Equals(Me._FixedAssets, value)) Then
				Me.SendPropertyChanging()
				Me._FixedAssets = value
				Me.SendPropertyChanged("FixedAssets")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OtherAssets", DbType:="Float")>  _
	Public Property OtherAssets() As System.Nullable(Of Double)
		Get
			Return Me._OtherAssets
		End Get
		Set(ByVal value As Double?)
			If (Not Object.Equals(Me._OtherAssets, value)) Then
				Me.SendPropertyChanging()
				Me._OtherAssets = value
				Me.SendPropertyChanged("OtherAssets")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CurrentLiabilities", DbType:="Float")>  _
	Public Property CurrentLiabilities() As System.Nullable(Of Double)
		Get
			Return Me._CurrentLiabilities
		End Get
		Set(ByVal value As Double?)
			If (Not Object.Equals(Me._CurrentLiabilities, value)) Then
				Me.SendPropertyChanging()
				Me._CurrentLiabilities = value
				Me.SendPropertyChanged("CurrentLiabilities")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LongLiabilities", DbType:="Float")>  _
	Public Property LongLiabilities() As System.Nullable(Of Double)
		Get
			Return Me._LongLiabilities
		End Get
		Set(ByVal value As Double?)
			If (Not Object.Equals(Me._LongLiabilities, value)) Then
				Me.SendPropertyChanging()
				Me._LongLiabilities = value
				Me.SendPropertyChanged("LongLiabilities")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CapitalEquity", DbType:="Float")>  _
	Public Property CapitalEquity() As System.Nullable(Of Double)
		Get
			Return Me._CapitalEquity
		End Get
		Set(ByVal value As Double?)
			If (Not Object.Equals(Me._CapitalEquity, value)) Then
				Me.SendPropertyChanging()
				Me._CapitalEquity = value
				Me.SendPropertyChanged("CapitalEquity")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesIncome", DbType:="Float")>  _
	Public Property SalesIncome() As System.Nullable(Of Double)
		Get
			Return Me._SalesIncome
		End Get
		Set(ByVal value As Double?)
			If (Not Object.Equals(Me._SalesIncome, value)) Then
				Me.SendPropertyChanging()
				Me._SalesIncome = value
				Me.SendPropertyChanged("SalesIncome")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CostSales", DbType:="Float")>  _
	Public Property CostSales() As System.Nullable(Of Double)
		Get
			Return Me._CostSales
		End Get
		Set(ByVal value As Double?)
			If (Not Object.Equals(Me._CostSales, value)) Then
				Me.SendPropertyChanging()
				Me._CostSales = value
				Me.SendPropertyChanged("CostSales")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OperatingExpenses", DbType:="Float")>  _
	Public Property OperatingExpenses() As System.Nullable(Of Double)
		Get
			Return Me._OperatingExpenses
		End Get
		Set(ByVal value As Double?)
			If (Not Object.Equals(Me._OperatingExpenses, value)) Then
				Me.SendPropertyChanging()
				Me._OperatingExpenses = value
				Me.SendPropertyChanged("OperatingExpenses")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OtherIncome", DbType:="Float")>  _
	Public Property OtherIncome() As System.Nullable(Of Double)
		Get
			Return Me._OtherIncome
		End Get
		Set(ByVal value As Double?)
			If (Not Object.Equals(Me._OtherIncome, value)) Then
				Me.SendPropertyChanging()
				Me._OtherIncome = value
				Me.SendPropertyChanged("OtherIncome")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OtherExpenses", DbType:="Float")>  _
	Public Property OtherExpenses() As System.Nullable(Of Double)
		Get
			Return Me._OtherExpenses
		End Get
		Set(ByVal value As Double?)
			If (Not Object.Equals(Me._OtherExpenses, value)) Then
				Me.SendPropertyChanging()
				Me._OtherExpenses = value
				Me.SendPropertyChanged("OtherExpenses")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxMisc", DbType:="Float")>  _
	Public Property TaxMisc() As System.Nullable(Of Double)
		Get
			Return Me._TaxMisc
		End Get
		Set(ByVal value As Double?)
			If (Not Object.Equals(Me._TaxMisc, value)) Then
				Me.SendPropertyChanging()
				Me._TaxMisc = value
				Me.SendPropertyChanged("TaxMisc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastAccount", DbType:="Float")>  _
	Public Property LastAccount() As System.Nullable(Of Double)
		Get
			Return Me._LastAccount
		End Get
		Set(ByVal value As Double?)
			If (Not Object.Equals(Me._LastAccount, value)) Then
				Me.SendPropertyChanging()
				Me._LastAccount = value
				Me.SendPropertyChanged("LastAccount")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set(ByVal value As Long)
			' Long cannot be Nothing, so a plain inequality check is enough here.
			If (Me._Id <> value) Then
				Me.SendPropertyChanging()
				Me._Id = value
				Me.SendPropertyChanged("Id")
			End If
		End Set
	End Property
	
	Protected Overridable Sub SendPropertyChanging()
		If (Not (Me.PropertyChangingEvent) Is Nothing) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End If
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
		Me._GL_Ledger = CType(Nothing,EntityRef(Of GL_Ledger))
		Me._GL_Journal = CType(Nothing,EntityRef(Of GL_Journal))
		Me._GL_RecurringEntriesDetails = New EntitySet(Of GL_RecurringEntriesDetails)(AddressOf Me.GL_RecurringEntriesDetails_Attach, AddressOf Me.GL_RecurringEntriesDetails_Detach)
		Me._Main_Vendors = CType(Nothing,EntityRef(Of Main_Vendors))
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckNumber", DbType:="NVarChar(10)")>  _
	Public Property CheckNumber() As String
		Get
			Return Me._CheckNumber
		End Get
		Set
			If (String.Equals(Me._CheckNumber, value) = false) Then
				Me.SendPropertyChanging
				Me._CheckNumber = value
				Me.SendPropertyChanged("CheckNumber")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TotalAmount", DbType:="Decimal(18,2)")>  _
	Public Property TotalAmount() As System.Nullable(Of Decimal)
		Get
			Return Me._TotalAmount
		End Get
		Set
			If (Me._TotalAmount.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._TotalAmount = value
				Me.SendPropertyChanged("TotalAmount")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorItemDesc", DbType:="NVarChar(50)")>  _
	Public Property VendorItemDesc() As String
		Get
			Return Me._VendorItemDesc
		End Get
		Set
			If (String.Equals(Me._VendorItemDesc, value) = false) Then
				Me.SendPropertyChanging
				Me._VendorItemDesc = value
				Me.SendPropertyChanged("VendorItemDesc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdditionalEntryDesc", DbType:="NVarChar(100)")>  _
	Public Property AdditionalEntryDesc() As String
		Get
			Return Me._AdditionalEntryDesc
		End Get
		Set
			If (String.Equals(Me._AdditionalEntryDesc, value) = false) Then
				Me.SendPropertyChanging
				Me._AdditionalEntryDesc = value
				Me.SendPropertyChanged("AdditionalEntryDesc")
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
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EntryDate", DbType:="DateTime")>  _
	Public Property EntryDate() As System.Nullable(Of Date)
		Get
			Return Me._EntryDate
		End Get
		Set
			If (Me._EntryDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._EntryDate = value
				Me.SendPropertyChanged("EntryDate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idVendor", Storage:="_IdVendor", DbType:="BigInt")>  _
	Public Property IdVendor() As System.Nullable(Of Long)
		Get
			Return Me._IdVendor
		End Get
		Set
			If (Me._IdVendor.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IdVendor = value
				Me.SendPropertyChanged("IdVendor")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idJournal", Storage:="_IdJournal", DbType:="BigInt")>  _
	Public Property IdJournal() As System.Nullable(Of Long)
		Get
			Return Me._IdJournal
		End Get
		Set
			If (Me._IdJournal.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IdJournal = value
				Me.SendPropertyChanged("IdJournal")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idLedger", Storage:="_IdLedger", DbType:="BigInt")>  _
	Public Property IdLedger() As System.Nullable(Of Long)
		Get
			Return Me._IdLedger
		End Get
		Set
			If (Me._IdLedger.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IdLedger = value
				Me.SendPropertyChanged("IdLedger")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="IdLedger", Storage:="_GL_Ledger", ThisKey:="IdLedger,IdLedger,IdLedger", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property GL_Ledger() As GL_Ledger
		Get
			Return Me._GL_Ledger.Entity
		End Get
		Set
			Dim previousValue As GL_Ledger = Me._GL_Ledger.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._GL_Ledger.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._GL_Ledger.Entity = Nothing
					previousValue.GL_RecurringEntries.Remove(Me)
				End If
				Me._GL_Ledger.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.GL_RecurringEntries.Add(Me)
					Me._IdLedger = value.Id
					Me._IdLedger = value.Id
					Me._IdLedger = value.Id
				Else
					Me._IdLedger = CType(Nothing, Long?)
					Me._IdLedger = CType(Nothing, Long?)
					Me._IdLedger = CType(Nothing, Long?)
				End If
				Me.SendPropertyChanged("GL_Ledger")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="JournalId", Storage:="_GL_Journal", ThisKey:="IdJournal,IdJournal", OtherKey:="Id,Id", IsForeignKey:=true)>  _
	Public Property GL_Journal() As GL_Journal
		Get
			Return Me._GL_Journal.Entity
		End Get
		Set
			Dim previousValue As GL_Journal = Me._GL_Journal.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._GL_Journal.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._GL_Journal.Entity = Nothing
					previousValue.GL_RecurringEntries.Remove(Me)
				End If
				Me._GL_Journal.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.GL_RecurringEntries.Add(Me)
					Me._IdJournal = value.Id
					Me._IdJournal = value.Id
				Else
					Me._IdJournal = CType(Nothing, Long?)
					Me._IdJournal = CType(Nothing, Long?)
				End If
				Me.SendPropertyChanged("GL_Journal")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="RecurringEntryId", Storage:="_GL_RecurringEntriesDetails", ThisKey:="Id", OtherKey:="IdRecurringEntries", DeleteRule:="NO ACTION")>  _
	Public Property GL_RecurringEntriesDetails() As EntitySet(Of GL_RecurringEntriesDetails)
		Get
			Return Me._GL_RecurringEntriesDetails
		End Get
		Set
			Me._GL_RecurringEntriesDetails.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="VendorId", Storage:="_Main_Vendors", ThisKey:="IdVendor,IdVendor,IdVendor", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property Main_Vendors() As Main_Vendors
		Get
			Return Me._Main_Vendors.Entity
		End Get
		Set
			Dim previousValue As Main_Vendors = Me._Main_Vendors.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Main_Vendors.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._Main_Vendors.Entity = Nothing
					previousValue.GL_RecurringEntries.Remove(Me)
				End If
				Me._Main_Vendors.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.GL_RecurringEntries.Add(Me)
					Me._IdVendor = value.Id
					Me._IdVendor = value.Id
					Me._IdVendor = value.Id
				Else
					Me._IdVendor = CType(Nothing, Long?)
					Me._IdVendor = CType(Nothing, Long?)
					Me._IdVendor = CType(Nothing, Long?)
				End If
				Me.SendPropertyChanged("Main_Vendors")
			End If
		End Set
	End Property
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Me.PropertyChangingEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		If ((Me.PropertyChangedEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
	Private Sub GL_RecurringEntriesDetails_Attach(ByVal entity As GL_RecurringEntriesDetails)
		entity.GL_RecurringEntries = Me
	End Sub
	
	Private Sub GL_RecurringEntriesDetails_Detach(ByVal entity As GL_RecurringEntriesDetails)
		entity.GL_RecurringEntries = Nothing
	End Sub
End Class
