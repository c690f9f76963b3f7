' Maps one row of a database table to an object for LINQ to SQL. Each column is a property backed
' by a private field. Setters raise PropertyChanging before a change and PropertyChanged after it,
' so a listener can track edits. Three association properties hold related AP_Ledger,
' GL_ChartOfAccounts and Main_Departments entities through EntityRef fields. Their setters keep
' the matching nullable key column equal to the related entity's Id, and keep this row in that
' entity's AP_LedgerDetails collection.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel



<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class AP_LedgerDetails
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	''' <summary>
	''' Every PropertyChanging raise reuses this one shared instance, whose property name is empty,
	''' so no new args object is made per change. A listener cannot learn from these args which
	''' property is about to change.
	''' </summary>
	Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _Id As Long
	
	Private _Amount As System.Nullable(Of Decimal)
	
	Private _Credit As System.Nullable(Of Boolean)
	
	Private _IdChartOfAccounts As System.Nullable(Of Long)
	
	Private _IdDept As System.Nullable(Of Long)
	
	Private _IdAPLedger As System.Nullable(Of Long)
	
	Private _InvoiceNumber As String
	
	''' <summary>
	''' Each EntityRef holder pairs with a nullable key field (_IdAPLedger, _IdChartOfAccounts,
	''' _IdDept), and the association setters below write that key whenever the reference changes.
	''' </summary>
	Private _AP_Ledger As EntityRef(Of AP_Ledger)
	
	Private _GL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)
	
	Private _Main_Departments As EntityRef(Of Main_Departments)
	
   Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
   Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

	''' <summary>
	''' Each EntityRef starts as its default value, with no entity loaded or assigned, so
	''' HasLoadedOrAssignedValue is false until one is set.
	''' </summary>
	Public Sub New()
		MyBase.New
		Me._AP_Ledger = CType(Nothing, EntityRef(Of AP_Ledger))
		Me._GL_ChartOfAccounts = CType(Nothing, EntityRef(Of GL_ChartOfAccounts))
		Me._Main_Departments = CType(Nothing, EntityRef(Of Main_Departments))
	End Sub

	''' <summary>
	''' The database generates this key and it is copied back after insert. Unlike the other
	''' setters, this one raises both events even when the value is unchanged.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
   Public Property Id() As Long
     Get
       Return Me._Id
     End Get
     Set(ByVal value As Long)
       Me.SendPropertyChanging()
       Me._Id = value
       Me.SendPropertyChanged("Id")
     End Set
   End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2)")>  _
	Public Property Amount() As System.Nullable(Of Decimal)
		Get
			Return Me._Amount
		End Get
		Set
			' Nullable Equals counts two empty values as equal and an empty value against a number
			' as unequal. Setting Nothing twice raises events only the first time; changing 10.00
			' to Nothing raises them.
			If (Me._Amount.Equals(value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._Amount = value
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
			If Me._Credit.Equals(value) = false Then
				Me.SendPropertyChanging
				Me._Credit = value
				Me.SendPropertyChanged("Credit")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdChartOfAccounts", DbType:="BigInt")>  _
	Public Property IdChartOfAccounts() As System.Nullable(Of Long)
		Get
			Return Me._IdChartOfAccounts
		End Get
		Set
			If Me._IdChartOfAccounts.Equals(value)  _
						= false Then
				Me.SendPropertyChanging
				Me._IdChartOfAccounts = value
				Me.SendPropertyChanged("IdChartOfAccounts")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdDept", DbType:="BigInt")>  _
	Public Property IdDept() As System.Nullable(Of Long)
		Get
			Return Me._IdDept
		End Get
		Set
			If Me._IdDept.Equals(value)  _
						= false Then
				Me.SendPropertyChanging
				Me._IdDept = value
				Me.SendPropertyChanged("IdDept")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Setting this key while an AP_Ledger reference is loaded or assigned is refused.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdAPLedger", DbType:="BigInt")>  _
	Public Property IdAPLedger() As System.Nullable(Of Long)
		Get
			Return Me._IdAPLedger
		End Get
		Set
			If Me._IdAPLedger.Equals(value)  _
						= false Then
				' Once the reference is loaded or assigned, the key changes only through the
				' AP_Ledger setter, which writes _IdAPLedger directly.
				If Me._AP_Ledger.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._IdAPLedger = value
				Me.SendPropertyChanged("IdAPLedger")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceNumber", DbType:="NVarChar(40)")>  _
	Public Property InvoiceNumber() As String
		Get
			Return Me._InvoiceNumber
		End Get
		Set
			' The shared String.Equals accepts Nothing on either side and compares
			' case-sensitively, so changing "a1" to "A1" counts as a change.
			If (String.Equals(Me._InvoiceNumber, value) = false) Then
				Me.SendPropertyChanging
				Me._InvoiceNumber = value
				Me.SendPropertyChanged("InvoiceNumber")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idAPLedger", Storage:="_AP_Ledger", ThisKey:="IdAPLedger", OtherKey:="Id", IsForeignKey:=true)>  _
	Public Property AP_Ledger() As AP_Ledger
		Get
			Return Me._AP_Ledger.Entity
		End Get
		Set
			' When moving from ledger 5 to ledger 9, the row is removed from ledger 5's
			' AP_LedgerDetails and added to ledger 9's, and _IdAPLedger becomes 9. Assigning
			' Nothing empties the key. The key field is written directly, so no IdAPLedger events
			' are raised and the exception check there is skipped.
			Dim previousValue As AP_Ledger = Me._AP_Ledger.Entity
			If ((previousValue Is value)  _
						= false) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing) = false) Then
					' The reference is cleared before Remove, so any set of this property during
					' Remove sees an empty previous value and stops at the Is check.
					Me._AP_Ledger.Entity = Nothing
					previousValue.AP_LedgerDetails.Remove(Me)
				End If
				Me._AP_Ledger.Entity = value
				If ((value Is Nothing) = false) Then
					value.AP_LedgerDetails.Add(Me)
					Me._IdAPLedger = value.Id
				Else
					Me._IdAPLedger = New System.Nullable(Of Long)()
				End If
				Me.SendPropertyChanged("AP_Ledger")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idChartOfAccounts", Storage:="_GL_ChartOfAccounts", ThisKey:="IdChartOfAccounts", OtherKey:="Id", IsForeignKey:=true)>  _
	Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
		Get
			Return Me._GL_ChartOfAccounts.Entity
		End Get
		Set
			' This follows the same detach, attach and key-copy order as AP_Ledger, keeping
			' _IdChartOfAccounts equal to the assigned entity's Id, or empty for Nothing.
			Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
			If ((previousValue Is value)  _
						= false) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing) = false) Then
					Me._GL_ChartOfAccounts.Entity = Nothing
					previousValue.AP_LedgerDetails.Remove(Me)
				End If
				Me._GL_ChartOfAccounts.Entity = value
				If ((value Is Nothing) = false) Then
					value.AP_LedgerDetails.Add(Me)
					Me._IdChartOfAccounts = value.Id
				Else
					Me._IdChartOfAccounts = New System.Nullable(Of Long)()
				End If
				Me.SendPropertyChanged("GL_ChartOfAccounts")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idDept", Storage:="_Main_Departments", ThisKey:="IdDept", OtherKey:="Id", IsForeignKey:=true)>  _
	Public Property Main_Departments() As Main_Departments
		Get
			Return Me._Main_Departments.Entity
		End Get
		Set
			' This uses the same pattern again for the department reference and _IdDept.
			Dim previousValue As Main_Departments = Me._Main_Departments.Entity
			If ((previousValue Is value)  _
						= false) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing) = false) Then
					Me._Main_Departments.Entity = Nothing
					previousValue.AP_LedgerDetails.Remove(Me)
				End If
				Me._Main_Departments.Entity = value
				If ((value Is Nothing) = false) Then
					value.AP_LedgerDetails.Add(Me)
					Me._IdDept = value.Id
				Else
					Me._IdDept = New System.Nullable(Of Long)()
				End If
				Me.SendPropertyChanged("Main_Departments")
			End If
		End Set
	End Property

	''' <summary>
	''' This is Overridable so a derived class can add work, and it always sends the shared
	''' empty-name args.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	''' <summary>
	''' Unlike the changing event, this builds new args on each call so that listeners receive the
	''' property's name.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub
	
End Class
