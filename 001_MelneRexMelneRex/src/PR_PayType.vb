''' <summary>
''' A LINQ to SQL entity mapped to a table. Each column is held in a private backing field and
''' exposed through a property. When a setter makes a real change, it raises PropertyChanging before
''' the write and PropertyChanged after it, so a DataContext can track edits. Most columns are
''' nullable Bit flags. Id is a database-generated identity key. IdDescription is a foreign key kept
''' in step with the PR_Descriptions parent held in an EntityRef. Assigning the parent moves this
''' row between parents' PR_PayType collections and copies the parent's Id into the key; setting the
''' key directly is refused once the parent has been loaded or assigned.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class PR_PayType
	Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged
	
	''' <summary>
	''' One shared instance is reused for every PropertyChanging event, so no allocation happens per
	''' set. Its property name is empty, so listeners learn that something is about to change but
	''' not which property.
	''' </summary>
	Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	''' <summary>
	''' Nullable Boolean lets Nothing stand for SQL NULL in the Bit column, a third state distinct
	''' from False.
	''' </summary>
	Private _FWT As Global.System.Nullable(Of Boolean)
	
	Private _FICA As Global.System.Nullable(Of Boolean)
	
	Private _FUTA As Global.System.Nullable(Of Boolean)
	
	Private _MED As Global.System.Nullable(Of Boolean)
	
	Private _SWT As Global.System.Nullable(Of Boolean)
	
	Private _SUI As Global.System.Nullable(Of Boolean)
	
	Private _SDI As Global.System.Nullable(Of Boolean)
	
	Private _Local As Global.System.Nullable(Of Boolean)
	
	Private _OLocal As Global.System.Nullable(Of Boolean)
	
	Private _EFICA As Global.System.Nullable(Of Boolean)
	
	Private _EMED As Global.System.Nullable(Of Boolean)
	
	Private _WC As Global.System.Nullable(Of Boolean)
	
	Private _AccrueVacation As Global.System.Nullable(Of Boolean)
	
	Private _AllowChange As Global.System.Nullable(Of Boolean)
	
	''' <summary>
	''' Not nullable, so a row not yet inserted holds 0 here until the database assigns the
	''' identity.
	''' </summary>
	Private _Id As Long
	
	Private _IdDescription As Global.System.Nullable(Of Long)
	
	Private _CreateDate As Global.System.Nullable(Of Date)
	
	Private _ChangedDate As Global.System.Nullable(Of Date)
	
	Private _PayTypeFlagInfo As Global.System.Nullable(Of Integer)
	
	Private _FML As Global.System.Nullable(Of Boolean)
	
	''' <summary>
	''' The EntityRef holds the parent row and records whether it has been loaded or assigned. Left
	''' at its default, it has neither, which is the state the IdDescription setter requires.
	''' </summary>
	Private _PR_Descriptions As Global.System.Data.Linq.EntityRef(Of PR_Descriptions)
	
	Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' No field is initialised here, so every column starts as Nothing (Id as 0) and the parent
	''' reference starts unloaded.
	''' </summary>
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FWT", DbType:="Bit")>  _
	Public Property FWT() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._FWT
		End Get
		Set
			' Nullable Equals treats two Nothings as equal and a value as unequal to Nothing. With
			' _FWT Nothing and value False, the test passes and both events fire. Assigning the
			' current value again raises nothing, so the tracker sees no change.
			If (Not (Me._FWT.Equals(value)) = True) Then
				' Raised before the field is written so a listening tracker can still capture the
				' original value.
				Me.SendPropertyChanging()
				Me._FWT = value
				Me.SendPropertyChanged("FWT")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FICA", DbType:="Bit")>  _
	Public Property FICA() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._FICA
		End Get
		Set
			If (Not (Me._FICA.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._FICA = value
				Me.SendPropertyChanged("FICA")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FUTA", DbType:="Bit")>  _
	Public Property FUTA() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._FUTA
		End Get
		Set
			If (Not (Me._FUTA.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._FUTA = value
				Me.SendPropertyChanged("FUTA")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MED", DbType:="Bit")>  _
	Public Property MED() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._MED
		End Get
		Set
			If (Not (Me._MED.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._MED = value
				Me.SendPropertyChanged("MED")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SWT", DbType:="Bit")>  _
	Public Property SWT() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._SWT
		End Get
		Set
			If (Not (Me._SWT.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._SWT = value
				Me.SendPropertyChanged("SWT")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SUI", DbType:="Bit")>  _
	Public Property SUI() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._SUI
		End Get
		Set
			If (Not (Me._SUI.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._SUI = value
				Me.SendPropertyChanged("SUI")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SDI", DbType:="Bit")>  _
	Public Property SDI() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._SDI
		End Get
		Set
			If (Not (Me._SDI.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._SDI = value
				Me.SendPropertyChanged("SDI")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Local", DbType:="Bit")>  _
	Public Property Local() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._Local
		End Get
		Set
			If (Not (Me._Local.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._Local = value
				Me.SendPropertyChanged("Local")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OLocal", DbType:="Bit")>  _
	Public Property OLocal() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._OLocal
		End Get
		Set
			If (Not (Me._OLocal.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._OLocal = value
				Me.SendPropertyChanged("OLocal")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EFICA", DbType:="Bit")>  _
	Public Property EFICA() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._EFICA
		End Get
		Set
			If (Not (Me._EFICA.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._EFICA = value
				Me.SendPropertyChanged("EFICA")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EMED", DbType:="Bit")>  _
	Public Property EMED() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._EMED
		End Get
		Set
			If (Not (Me._EMED.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._EMED = value
				Me.SendPropertyChanged("EMED")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WC", DbType:="Bit")>  _
	Public Property WC() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._WC
		End Get
		Set
			If (Not (Me._WC.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._WC = value
				Me.SendPropertyChanged("WC")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccrueVacation", DbType:="Bit")>  _
	Public Property AccrueVacation() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._AccrueVacation
		End Get
		Set
			If (Not (Me._AccrueVacation.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._AccrueVacation = value
				Me.SendPropertyChanged("AccrueVacation")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AllowChange", DbType:="Bit")>  _
	Public Property AllowChange() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._AllowChange
		End Get
		Set
			If (Not (Me._AllowChange.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._AllowChange = value
				Me.SendPropertyChanged("AllowChange")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Because Storage names the field, LINQ to SQL writes the generated identity straight into _Id
	''' after an insert, bypassing this setter and its events.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
			' Long is compared with plain equality since it cannot be Nothing. Setting the same Id
			' again is a no-op.
			If ((Me._Id = value)  _
						= false) Then
				Me.SendPropertyChanging()
				Me._Id = value
				Me.SendPropertyChanged("Id")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Maps to the idDescription column. It may be NULL, meaning this row has no parent
	''' description.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idDescription", Storage:="_IdDescription", DbType:="BigInt")>  _
	Public Property IdDescription() As Global.System.Nullable(Of Long)
		Get
			Return Me._IdDescription
		End Get
		Set
			' The description key can only be set here while the PR_Descriptions reference has
			' not been loaded or assigned; only the key field and its notification change.
			If (Not (Me._IdDescription.Equals(value)) = True) Then
				' The reference counts as loaded once the PR_Descriptions getter has run a
				' deferred load or the property was assigned. The throw happens before any event
				' or write, so a refused change leaves the object untouched.
				If Me._PR_Descriptions.HasLoadedOrAssignedValue Then
					Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging()
				Me._IdDescription = value
				Me.SendPropertyChanged("IdDescription")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As Global.System.Nullable(Of Date)
		Get
			Return Me._CreateDate
		End Get
		Set
			If (Not (Me._CreateDate.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._CreateDate = value
				Me.SendPropertyChanged("CreateDate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
	Public Property ChangedDate() As Global.System.Nullable(Of Date)
		Get
			Return Me._ChangedDate
		End Get
		Set
			If (Not (Me._ChangedDate.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._ChangedDate = value
				Me.SendPropertyChanged("ChangedDate")
			End If
		End Set
	End Property
	
	''' <summary>
	''' A plain Int column. The code gives its value no meaning, only stores it and compares it like
	''' the other columns.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayTypeFlagInfo", DbType:="Int")>  _
	Public Property PayTypeFlagInfo() As Global.System.Nullable(Of Integer)
		Get
			Return Me._PayTypeFlagInfo
		End Get
		Set
			If (Not (Me._PayTypeFlagInfo.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._PayTypeFlagInfo = value
				Me.SendPropertyChanged("PayTypeFlagInfo")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FML", DbType:="Bit")>  _
	Public Property FML() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._FML
		End Get
		Set
			If (Not (Me._FML.Equals(value)) = True) Then
				Me.SendPropertyChanging()
				Me._FML = value
				Me.SendPropertyChanged("FML")
			End If
		End Set
	End Property
	
	''' <summary>
	''' ThisKey and OtherKey are matched by position, and every position pairs IdDescription with
	''' the parent's Id. IsForeignKey marks this class as the side that holds the key.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_Descriptions", ThisKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", OtherKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property PR_Descriptions() As PR_Descriptions
		Get
			Return Me._PR_Descriptions.Entity
		End Get
		Set
			' Reading Entity triggers the deferred load if the parent has not been fetched yet, so
			' the old parent is known before it is detached.
			Dim previousValue As PR_Descriptions = Me._PR_Descriptions.Entity
			' A reference comparison, so a different parent instance with the same Id still counts
			' as a change.
			If ((previousValue Is value)  _
						= false) Then
				Me.SendPropertyChanging()
				' The link is cleared before the old parent's collection is touched. If Remove
				' leads back into this property, the inner call then finds no current parent.
				Me._PR_Descriptions.Entity = Nothing
				If ((Not (previousValue) Is Nothing)  _
							= true) Then
					' Removing this row from the old parent's collection keeps that parent's list
					' consistent with the new link.
					previousValue.PR_PayType.Remove(Me)
				End If
				' Assigned only after the old link is undone, so from this side the row is never
				' listed under two parents at once.
				Me._PR_Descriptions.Entity = value
				If ((Not (value) Is Nothing)  _
							= true) Then
					value.PR_PayType.Add(Me)
					' Written to the field rather than through the IdDescription setter. That
					' setter would throw now that the reference is assigned, and it would raise a
					' second pair of events. With a parent whose Id is 42, the key becomes 42.
					Me._IdDescription = value.Id
				Else
					' Clearing the parent also clears the key, so the column is saved as NULL.
					Me._IdDescription = CType(Nothing,Global.System.Nullable(Of Long))
				End If
				' The whole swap produces one Changing/Changed pair named PR_Descriptions. No
				' separate notification is raised for IdDescription.
				Me.SendPropertyChanged("PR_Descriptions")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Overridable so a subclass can hook every change. It always passes the shared empty-name
	''' arguments.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, PR_PayType.emptyChangingEventArgs)
	End Sub
	
	''' <summary>
	''' Unlike the changing event, this one allocates new arguments each time so that they carry the
	''' specific property name.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
	End Sub
End Class
