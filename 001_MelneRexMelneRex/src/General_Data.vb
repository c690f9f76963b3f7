
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class GL_LedgerDetails
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	''' <summary>
	''' One shared args object with an empty property name serves every instance and property,
	''' so handlers of PropertyChanging cannot tell from it which property is about to change.
	''' </summary>
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _Amount As System.Nullable(Of Decimal)
	
	Private _Credit As System.Nullable(Of Boolean)
	
	Private _Cleared As System.Nullable(Of Boolean)
	
	Private _Id As Long
	
	Private _IdDepartment As System.Nullable(Of Long)
	
	Private _IdAccount As System.Nullable(Of Long)
	
	Private _IdLedger As System.Nullable(Of Long)
	
	Private _PostID As System.Nullable(Of Long)
	
	Private _GL_Ledger As System.Data.Linq.EntityRef(Of GL_Ledger)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' The column holds at most 18 digits, two of them after the decimal point.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2)")>  _
	Public Property Amount() As System.Nullable(Of Decimal)
		Get
			Return Me._Amount
		End Get
		Set
			' Nullable Equals treats two Nothing values as equal and compares decimals by
			' value, so 1.50 replacing 1.5 or Nothing replacing Nothing raises no events and
			' marks nothing as modified.
			If (Me._Amount.Equals(value) = false) Then
				' Must run before the field is assigned: LINQ to SQL records the entity's
				' original values when it hears this event, and raising it after the write
				' would lose the old value it needs to build the update.
				Me.SendPropertyChanging
				Me._Amount = value
				' Raised only after the new value is stored, so handlers that read the
				' property see the new value.
				Me.SendPropertyChanged("Amount")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Credit", DbType:="Bit")>  _
	Public Property Credit() As System.Nullable(Of Boolean)
		Get
			Return Me._Credit
		End Get
		Set
			If (Me._Credit.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Credit = value
				Me.SendPropertyChanged("Credit")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Cleared", DbType:="Bit")>  _
	Public Property Cleared() As System.Nullable(Of Boolean)
		Get
			Return Me._Cleared
		End Get
		Set
			If (Me._Cleared.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Cleared = value
				Me.SendPropertyChanged("Cleared")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The database assigns this key on insert, and AutoSync.OnInsert makes LINQ to SQL copy
	''' the generated value back here once the insert is submitted; a new entity holds 0 until
	''' then.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
			' Long cannot be Nothing, so plain equality is enough here.
			If ((Me._Id = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idDepartment", Storage:="_IdDepartment", DbType:="BigInt")>  _
	Public Property IdDepartment() As System.Nullable(Of Long)
		Get
			Return Me._IdDepartment
		End Get
		Set
			If (Me._IdDepartment.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IdDepartment = value
				Me.SendPropertyChanged("IdDepartment")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idAccount", Storage:="_IdAccount", DbType:="BigInt")>  _
	Public Property IdAccount() As System.Nullable(Of Long)
		Get
			Return Me._IdAccount
		End Get
		Set
			If (Me._IdAccount.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IdAccount = value
				Me.SendPropertyChanged("IdAccount")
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostID", DbType:="BigInt")>  _
	Public Property PostID() As System.Nullable(Of Long)
		Get
			Return Me._PostID
		End Get
		Set
			If (Me._PostID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PostID = value
				Me.SendPropertyChanged("PostID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The ledger is found by matching IdLedger against the ledger's Id.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LedgerId", Storage:="_GL_Ledger", ThisKey:="IdLedger", OtherKey:="Id", IsForeignKey:=true)>  _
	Public Property GL_Ledger() As GL_Ledger
		Get
			Return Me._GL_Ledger.Entity
		End Get
		Set
			' Captured first so the old ledger can still be reached after the reference is
			' replaced.
			Dim previousValue As GL_Ledger = Me._GL_Ledger.Entity
			' Compares by reference: assigning the same object again does nothing, but a
			' different object for the same ledger row still goes through the detach and
			' attach below.
			If ((previousValue Is value)  _
						= false) Then
				If (Not (previousValue) Is Nothing) Then
					' The reference is cleared before removal from the old ledger's
					' collection, so during that removal this detail no longer points at the
					' old ledger.
					Me._GL_Ledger.Entity = Nothing
					previousValue.GL_LedgerDetails.Remove(Me)
				End If
				' Set before Add, so the new ledger's collection receives a detail that
				' already refers to it.
				Me._GL_Ledger.Entity = value
				If (Not (value) Is Nothing) Then
					value.GL_LedgerDetails.Add(Me)
				End If
				Me.SendPropertyChanged("GL_Ledger")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' Overridable so a derived class can hook every property change in one place.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
	End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class GL_Master
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _Id As Long
	
	Private _IdDepartment As System.Nullable(Of Long)
	
	Private _BeginningYear As System.Nullable(Of Integer)
	
	Private _OpeningBalance As System.Nullable(Of Decimal)
	
	Private _IdChartOfAccounts As System.Nullable(Of Long)
	
	Private _GL_ChartOfAccounts As System.Data.Linq.EntityRef(Of GL_ChartOfAccounts)
	
	Private _Main_Departments As System.Data.Linq.EntityRef(Of Main_Departments)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' Same as GL_LedgerDetails.Id: filled in by the database on insert and copied back
	''' afterwards.
	''' </summary>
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idDepartment", Storage:="_IdDepartment", DbType:="BigInt")>  _
	Public Property IdDepartment() As System.Nullable(Of Long)
		Get
			Return Me._IdDepartment
		End Get
		Set
			' Same rule as in GL_LedgerDetails: an equal value, including Nothing over
			' Nothing, raises no events.
			If (Me._IdDepartment.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IdDepartment = value
				Me.SendPropertyChanged("IdDepartment")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BeginningYear", DbType:="Int")>  _
	Public Property BeginningYear() As System.Nullable(Of Integer)
		Get
			Return Me._BeginningYear
		End Get
		Set
			If (Me._BeginningYear.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._BeginningYear = value
				Me.SendPropertyChanged("BeginningYear")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OpeningBalance", DbType:="Decimal(18,2)")>  _
	Public Property OpeningBalance() As System.Nullable(Of Decimal)
		Get
			Return Me._OpeningBalance
		End Get
		Set
			If (Me._OpeningBalance.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._OpeningBalance = value
				Me.SendPropertyChanged("OpeningBalance")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idChartOfAccounts", Storage:="_IdChartOfAccounts", DbType:="BigInt")>  _
	Public Property IdChartOfAccounts() As System.Nullable(Of Long)
		Get
			Return Me._IdChartOfAccounts
		End Get
		Set
			If (Me._IdChartOfAccounts.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IdChartOfAccounts = value
				Me.SendPropertyChanged("IdChartOfAccounts")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ChartOfAccountsId", Storage:="_GL_ChartOfAccounts", ThisKey:="IdChartOfAccounts,IdChartOfAccounts,IdChartOfAccounts", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
		Get
			Return Me._GL_ChartOfAccounts.Entity
		End Get
		Set
			Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
			' Same detach-then-attach order as GL_Ledger: the old account's GL_Master
			' collection loses this row before the new account's gains it.
			If ((previousValue Is value)  _
						= false) Then
				If (Not (previousValue) Is Nothing) Then
					Me._GL_ChartOfAccounts.Entity = Nothing
					previousValue.GL_Master.Remove(Me)
				End If
				Me._GL_ChartOfAccounts.Entity = value
				If (Not (value) Is Nothing) Then
					value.GL_Master.Add(Me)
				End If
				Me.SendPropertyChanged("GL_ChartOfAccounts")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DepartmentID", Storage:="_Main_Departments", ThisKey:="IdDepartment,IdDepartment,IdDepartment,IdDepartment,IdDepartment", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property Main_Departments() As Main_Departments
		Get
			Return Me._Main_Departments.Entity
		End Get
		Set
			Dim previousValue As Main_Departments = Me._Main_Departments.Entity
			' Same order as GL_ChartOfAccounts above, applied to the department's GL_Master
			' collection.
			If ((previousValue Is value)  _
						= false) Then
				If (Not (previousValue) Is Nothing) Then
					Me._Main_Departments.Entity = Nothing
					previousValue.GL_Master.Remove(Me)
				End If
				Me._Main_Departments.Entity = value
				If (Not (value) Is Nothing) Then
					value.GL_Master.Add(Me)
				End If
				Me.SendPropertyChanged("Main_Departments")
			End If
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
End Class
