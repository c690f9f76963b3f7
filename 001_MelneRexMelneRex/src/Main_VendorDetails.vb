' Maps a vendor detail row to a database table for LINQ to SQL, holding an amount with a credit
' flag, tied to a vendor and optionally to a department and a chart-of-accounts entry. Each column
' property stores its value in a private field and raises PropertyChanging before and
' PropertyChanged after a real change, so a tracking listener can capture the old state first. The
' three association properties keep an object reference and its foreign-key field in step and
' update the related entity's Main_VendorDetails collection on both sides. Once a reference has
' been loaded or assigned, its raw key can no longer be set directly; the association property
' must be used instead.
Option Strict Off
Option Explicit On

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class Main_VendorDetails
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged


#Region "Private fields"
	''' <summary>
	''' A single shared PropertyChangingEventArgs with an empty property name is reused for every
	''' PropertyChanging event, so listeners learn only that this object is about to change, not
	''' which property.
	''' </summary>
	Private Shared PropertyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

	Private _DepartmentID As System.Nullable(Of Long)

	Private _VendorID As Long

	Private _Credit As Boolean

	Private _Amount As Decimal

	Private _Id As Long

	Private _ChartOfAccountsID As System.Nullable(Of Long)

	Private _CreateDate As System.Nullable(Of Date)

	Private _ChangedDate As System.Nullable(Of Date)

	''' <summary>
	''' The Storage names in the attributes point LINQ to SQL at these EntityRef fields, which hold
	''' the related entity and record whether it has been loaded or assigned.
	''' </summary>
	Private _GL_ChartOfAccounts As System.Data.Linq.EntityRef(Of GL_ChartOfAccounts)

	Private _Main_Departments As System.Data.Linq.EntityRef(Of Main_Departments)

	Private _Main_Vendors As System.Data.Linq.EntityRef(Of Main_Vendors)

#End Region

	''' <summary>
	''' CType(Nothing, EntityRef) yields the default structure: an empty reference with nothing
	''' loaded or assigned, so the key setters may still be used.
	''' </summary>
	Public Sub New()
		MyBase.New
		Me._GL_ChartOfAccounts = CType(Nothing, System.Data.Linq.EntityRef(Of GL_ChartOfAccounts))
		Me._Main_Departments = CType(Nothing, System.Data.Linq.EntityRef(Of Main_Departments))
		Me._Main_Vendors = CType(Nothing, System.Data.Linq.EntityRef(Of Main_Vendors))
	End Sub

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentID", DbType:="BigInt")>  _
	Public Property DepartmentID() As System.Nullable(Of Long)
		Get
			Return Me._DepartmentID
		End Get
		Set
			' Nullable Equals treats two empty values as equal, so assigning Nothing over Nothing
			' raises no events.
			If (Me._DepartmentID.Equals(value) = false) Then
				' Once the department reference is loaded or assigned, changing only the key would
				' let the key and the reference disagree, so the setter throws; set
				' Main_Departments instead.
				If (Me._Main_Departments.HasLoadedOrAssignedValue  _
							OrElse Me._Main_Departments.HasLoadedOrAssignedValue  _
							OrElse Me._Main_Departments.HasLoadedOrAssignedValue) Then
					Throw New ForeignKeyReferenceAlreadyHasValueException()
				End If
				' PropertyChanging must fire before the field is written so a listener can see the
				' value as it was.
				Me.SendPropertyChanging
				Me._DepartmentID = value
				Me.SendPropertyChanged("DepartmentID")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorID", DbType:="BigInt NOT NULL")>  _
	Public Property VendorID() As Long
		Get
			Return Me._VendorID
		End Get
		Set
			If ((Me._VendorID = value)  _
						= false) Then
				' Same rule as for DepartmentID, applied to the vendor reference.
				If (Me._Main_Vendors.HasLoadedOrAssignedValue  _
							OrElse Me._Main_Vendors.HasLoadedOrAssignedValue  _
							OrElse Me._Main_Vendors.HasLoadedOrAssignedValue) Then
					Throw New ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._VendorID = value
				Me.SendPropertyChanged("VendorID")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Credit", DbType:="Bit NOT NULL")>  _
	Public Property Credit() As Boolean
		Get
			Return Me._Credit
		End Get
		Set
			If ((Me._Credit = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._Credit = value
				Me.SendPropertyChanged("Credit")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2) NOT NULL")>  _
	Public Property Amount() As Decimal
		Get
			Return Me._Amount
		End Get
		Set
			' Decimal comparison ignores scale, so assigning 5.00 over 5.0 counts as no change: no
			' events fire and the stored value keeps its old scale.
			If (Me._Amount <> value) Then
				Me.SendPropertyChanging
				Me._Amount = value
				Me.SendPropertyChanged("Amount")
			End If
		End Set
	End Property

	''' <summary>
	''' Id is the database-generated primary key; AutoSync.OnInsert reads it back after an insert,
	''' so a new object keeps whatever Id it had (0 unless set) until then.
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

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChartOfAccountsID", DbType:="BigInt")>  _
	Public Property ChartOfAccountsID() As System.Nullable(Of Long)
		Get
			Return Me._ChartOfAccountsID
		End Get
		Set
			If (Me._ChartOfAccountsID.Equals(value) = false) Then
				' Once the chart-of-accounts reference is loaded or assigned, this key can only
				' change through GL_ChartOfAccounts.
				If Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._ChartOfAccountsID = value
				Me.SendPropertyChanged("ChartOfAccountsID")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As System.Nullable(Of Date)
		Get
			Return Me._CreateDate
		End Get
		Set
			' CreateDate and ChangedDate are only stored here; nothing in this class fills them
			' in.
			If (Me._CreateDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._CreateDate = value
				Me.SendPropertyChanged("CreateDate")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
	Public Property ChangedDate() As System.Nullable(Of Date)
		Get
			Return Me._ChangedDate
		End Get
		Set
			If (Me._ChangedDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ChangedDate = value
				Me.SendPropertyChanged("ChangedDate")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ChartOfAccountID", Storage:="_GL_ChartOfAccounts", ThisKey:="ChartOfAccountsID", OtherKey:="Id", IsForeignKey:=true)>  _
	Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
		Get
			Return Me._GL_ChartOfAccounts.Entity
		End Get
		Set
			Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
			' The setter also runs when both values are Nothing but the reference was never loaded
			' or assigned, so assigning Nothing still marks the reference as assigned.
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					' The old entry is detached on both sides: this reference is cleared first,
					' then this detail is removed from the old entry's collection.
					Me._GL_ChartOfAccounts.Entity = Nothing
					previousValue.Main_VendorDetails.Remove(Me)
				End If
				Me._GL_ChartOfAccounts.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.Main_VendorDetails.Add(Me)
					' The key field is written directly because the ChartOfAccountsID setter would
					' now throw. For example, assigning an entry whose Id is 42 sets
					' ChartOfAccountsID to 42 and raises only the GL_ChartOfAccounts change event.
					Me._ChartOfAccountsID = value.Id
				Else
					' Clearing the reference also empties the nullable key.
					Me._ChartOfAccountsID = Nothing
				End If
				Me.SendPropertyChanged("GL_ChartOfAccounts")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DeptID", Storage:="_Main_Departments", ThisKey:="DepartmentID,DepartmentID,DepartmentID", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property Main_Departments() As Main_Departments
		Get
			Return Me._Main_Departments.Entity
		End Get
		Set
			Dim previousValue As Main_Departments = Me._Main_Departments.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Main_Departments.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._Main_Departments.Entity = Nothing
					previousValue.Main_VendorDetails.Remove(Me)
				End If
				Me._Main_Departments.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.Main_VendorDetails.Add(Me)
					' Assigning a department with Id 7 sets DepartmentID to 7 without raising a
					' DepartmentID change event.
					Me._DepartmentID = value.Id
					Me._DepartmentID = value.Id
					Me._DepartmentID = value.Id
				Else
					' Clearing the department reference leaves DepartmentID empty.
					Me._DepartmentID = Nothing
					Me._DepartmentID = Nothing
					Me._DepartmentID = Nothing
				End If
				Me.SendPropertyChanged("Main_Departments")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="VendorId", Storage:="_Main_Vendors", ThisKey:="VendorID,VendorID,VendorID", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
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
					previousValue.Main_VendorDetails.Remove(Me)
				End If
				Me._Main_Vendors.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.Main_VendorDetails.Add(Me)
					Me._VendorID = value.Id
					Me._VendorID = value.Id
					Me._VendorID = value.Id
				Else
					' VendorID cannot be empty, so clearing Main_Vendors leaves VendorID at 0.
					Me._VendorID = CType(Nothing,Long)
					Me._VendorID = CType(Nothing,Long)
					Me._VendorID = CType(Nothing,Long)
				End If
				Me.SendPropertyChanged("Main_Vendors")
			End If
		End Set
	End Property

	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

	''' <summary>
	''' Every setter calls this before writing its field and passes the shared event args.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, Main_VendorDetails.PropertyChangingEventArgs)
	End Sub

	''' <summary>
	''' Each call builds new args carrying the name. The association setters pass the association's
	''' name, not the key's, even though the key field changes too.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
	End Sub

End Class
