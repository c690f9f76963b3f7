
' Maps two database tables to LINQ to SQL entity classes: one holds an identity key and nullable
' amount, flag and key columns, and the other holds an identity key, a year, an opening balance
' and two keys. Every scalar setter first compares the new value with the stored one. Only on a
' difference does it raise PropertyChanging, write the backing field named in the column
' attribute, and then raise PropertyChanged with that property's name, so a listener sees the old
' value at the first event and the new one at the second. Association setters keep both ends in
' step: they detach this entity from the old parent's child collection, attach it to the new
' parent's, copy the parent's Id into the matching key field, and raise PropertyChanged with an
' empty name. LINQ to SQL reads and writes the fields named by Storage directly, so these setters
' and their events run only for code that assigns the properties.
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class GL_LedgerDetails
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	''' <summary>The table's name, for code that writes to it in bulk.</summary>
	Public Const TableName As String = "GL_LedgerDetails"
	
	''' <summary>
	''' This one shared instance, with an empty property name, serves every PropertyChanging raised
	''' by any GL_LedgerDetails object, so no argument object is created per change. As a result, a
	''' listener cannot tell from it which property is about to change.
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
	''' Decimal(18,2) keeps 18 digits with two after the point, so the largest magnitude is
	''' 9999999999999999.99. The comparison uses Nullable.Equals, so setting 12.50 over a stored
	''' 12.5 raises no events, while setting 0 over Nothing does.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2)")>  _
	Public Property Amount() As System.Nullable(Of Decimal)
		Get
			Return Me._Amount
		End Get
		Set
			If (Me._Amount.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Amount = value
				Me.SendPropertyChanged("Amount")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The nullable Bit column has three states (True, False and Nothing), and the setter treats
	''' each as distinct, so changing Nothing to False raises both events.
	''' </summary>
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
	''' The database assigns this key on insert, and AutoSync.OnInsert has LINQ to SQL copy the new
	''' value back into _Id afterwards. The setter compares with plain Long equality, so assigning
	''' the current value again raises no events.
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
	
	''' <summary>
	''' Setting this key directly leaves the GL_Ledger reference untouched, and the GL_Ledger setter
	''' overwrites it.
	''' </summary>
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
	''' Links this row to the GL_Ledger whose Id equals IdLedger. The getter returns whatever the
	''' EntityRef holds, which can trigger a deferred load when the reference has not been loaded
	''' yet.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LedgerId", Storage:="_GL_Ledger", ThisKey:="IdLedger", OtherKey:="Id", IsForeignKey:=true)>  _
	Public Property GL_Ledger() As GL_Ledger
		Get
			Return Me._GL_Ledger.Entity
		End Get
		Set(ByVal value As GL_Ledger)
			Dim previousValue As GL_Ledger = Me._GL_Ledger.Entity
			' The setter also runs when both values are equal but nothing has been loaded or
			' assigned. On a new object, assigning Nothing finds both sides Nothing, still
			' proceeds, and resets _IdLedger to an empty Nullable.
			If ((Object.Equals(previousValue, value) = False) OrElse (Me._GL_Ledger.HasLoadedOrAssignedValue = False)) Then
				Me.SendPropertyChanging()
				If ((previousValue Is Nothing) = False) Then
					' The reference is cleared before Remove is called, so while the old ledger's
					' collection is updated, this entity no longer points at it.
					Me._GL_Ledger.Entity = Nothing
					previousValue.GL_LedgerDetails.Remove(Me)
				End If
				Me._GL_Ledger.Entity = value
				If ((value Is Nothing) = False) Then
					value.GL_LedgerDetails.Add(Me)
					' The key is written to the field rather than through IdLedger, so no separate
					' IdLedger event fires. It takes value.Id as it stands at this moment, which
					' is 0 for a ledger whose Id has not been set.
					Me._IdLedger = New Nullable(Of Long)(value.Id)
				Else
					Me._IdLedger = New Nullable(Of Long)()
				End If
				' An empty property name tells listeners that any property may have changed, which
				' covers both GL_Ledger and the silently updated IdLedger.
				Me.SendPropertyChanged("")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' Raised before each field write, always with the shared empty-name arguments. An override
	''' that stops raising the event would leave listeners unaware of pending changes.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	''' <summary>
	''' Raised after each field write with fresh arguments. The association setters pass an empty
	''' string here.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
	End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class GL_Master
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	''' <summary>
	''' Shared the same way as in GL_LedgerDetails, but across GL_Master objects only.
	''' </summary>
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
	''' The key is generated by the database and copied back after insert. Reassigning the same Long
	''' is silent.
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
	
	''' <summary>
	''' Setting this key directly does not change the Main_Departments reference, and the
	''' Main_Departments setter overwrites it.
	''' </summary>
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
	
	''' <summary>
	''' The value is stored as a nullable Int with no range check here, so any Integer, including a
	''' negative one, is accepted.
	''' </summary>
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
	
	''' <summary>
	''' Same column shape as Amount. The setter does no rounding, so the field can hold more
	''' decimals than the column keeps.
	''' </summary>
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
	
	''' <summary>
	''' Setting this key directly does not change the GL_ChartOfAccounts reference, and the
	''' GL_ChartOfAccounts setter overwrites it.
	''' </summary>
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
	
	''' <summary>
	''' Links to the chart of accounts whose Id equals IdChartOfAccounts. The setter detaches this
	''' row from the old parent's GL_Master collection and attaches it to the new one before copying
	''' the key.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ChartOfAccountsId", Storage:="_GL_ChartOfAccounts", ThisKey:="IdChartOfAccounts,IdChartOfAccounts,IdChartOfAccounts", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
		Get
			Return Me._GL_ChartOfAccounts.Entity
		End Get
		Set(ByVal value As GL_ChartOfAccounts)
			Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
			' As in the ledger link, the body still runs when the reference has never been loaded
			' or assigned, even if old and new are both Nothing.
			If ((Object.Equals(previousValue, value) = False) OrElse (Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue = False)) Then
				Me.SendPropertyChanging()
				If ((previousValue Is Nothing) = False) Then
					Me._GL_ChartOfAccounts.Entity = Nothing
					previousValue.GL_Master.Remove(Me)
				End If
				Me._GL_ChartOfAccounts.Entity = value
				If ((value Is Nothing) = False) Then
					value.GL_Master.Add(Me)
					Me._IdChartOfAccounts = New Nullable(Of Long)(value.Id)
					Me._IdChartOfAccounts = New Nullable(Of Long)(value.Id)
					Me._IdChartOfAccounts = New Nullable(Of Long)(value.Id)
				Else
					Me._IdChartOfAccounts = New Nullable(Of Long)()
					Me._IdChartOfAccounts = New Nullable(Of Long)()
					Me._IdChartOfAccounts = New Nullable(Of Long)()
				End If
				' The empty name covers the reference and IdChartOfAccounts, which was written
				' without its own event.
				Me.SendPropertyChanged("")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Main_Departments and GL_ChartOfAccounts each keep their own GL_Master collection, so one
	''' GL_Master object can sit in both at once. This setter updates only the department side.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DepartmentID", Storage:="_Main_Departments", ThisKey:="IdDepartment,IdDepartment,IdDepartment,IdDepartment,IdDepartment", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property Main_Departments() As Main_Departments
		Get
			Return Me._Main_Departments.Entity
		End Get
		Set(ByVal value As Main_Departments)
			Dim previousValue As Main_Departments = Me._Main_Departments.Entity
			If ((Object.Equals(previousValue, value) = False) OrElse (Me._Main_Departments.HasLoadedOrAssignedValue = False)) Then
				Me.SendPropertyChanging()
				If ((previousValue Is Nothing) = False) Then
					Me._Main_Departments.Entity = Nothing
					' The old department loses this row only after the reference has been cleared.
					previousValue.GL_Master.Remove(Me)
				End If
				Me._Main_Departments.Entity = value
				If ((value Is Nothing) = False) Then
					value.GL_Master.Add(Me)
					Me._IdDepartment = New Nullable(Of Long)(value.Id)
					Me._IdDepartment = New Nullable(Of Long)(value.Id)
					Me._IdDepartment = New Nullable(Of Long)(value.Id)
					Me._IdDepartment = New Nullable(Of Long)(value.Id)
					Me._IdDepartment = New Nullable(Of Long)(value.Id)
				Else
					Me._IdDepartment = New Nullable(Of Long)()
					Me._IdDepartment = New Nullable(Of Long)()
					Me._IdDepartment = New Nullable(Of Long)()
					Me._IdDepartment = New Nullable(Of Long)()
					Me._IdDepartment = New Nullable(Of Long)()
				End If
				' The empty name covers both Main_Departments and IdDepartment.
				Me.SendPropertyChanged("")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' As in GL_LedgerDetails, this is raised before every write with the shared arguments.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	''' <summary>
	''' Each call allocates new arguments carrying the given name, or an empty name from the
	''' association setters.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
	End Sub
End Class
