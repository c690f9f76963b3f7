Option Strict Off
Option Explicit On

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class Main_VendorDetails
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged


#Region "Private fields"
	''' <summary>
	''' One shared instance with an empty property name is reused for every PropertyChanging event,
	''' so handlers cannot tell from it which property is about to change.
	''' </summary>
	Private Shared PropertyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

	''' <summary>
	''' Nothing maps to a NULL column, meaning the line has no department.
	''' </summary>
	Private _DepartmentID As System.Nullable(Of Long)

	Private _VendorID As Long

	Private _Credit As Boolean

	Private _Amount As Decimal

	Private _Id As Long

	Private _ChartOfAccountsID As System.Nullable(Of Long)

	Private _CreateDate As System.Nullable(Of Date)

	Private _ChangedDate As System.Nullable(Of Date)

	Private _GL_ChartOfAccounts As System.Data.Linq.EntityRef(Of GL_ChartOfAccounts)

	Private _Main_Departments As System.Data.Linq.EntityRef(Of Main_Departments)

	Private _Main_Vendors As System.Data.Linq.EntityRef(Of Main_Vendors)

#End Region

	Public Sub New()
		MyBase.New
		' EntityRef is a structure; this resets each reference to empty, so Entity is Nothing
		' until it is assigned or loaded.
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
			Me._DepartmentID = value
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorID", DbType:="BigInt NOT NULL")>  _
	Public Property VendorID() As Long
		Get
			Return Me._VendorID
		End Get
		Set
			Me._VendorID = value
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Credit", DbType:="Bit NOT NULL")>  _
	Public Property Credit() As Boolean
		Get
			Return Me._Credit
		End Get
		Set
			Me._Credit = value
		End Set
	End Property

	''' <summary>
	''' Decimal(18,2) allows up to 16 digits before the point and 2 after, so 12.5 is stored as
	''' 12.50.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2) NOT NULL")>  _
	Public Property Amount() As Decimal
		Get
			Return Me._Amount
		End Get
		Set
			Me._Amount = value
		End Set
	End Property

	''' <summary>
	''' Identity column: LINQ to SQL leaves this value out of the insert and, through
	''' AutoSync.OnInsert, copies the database-generated key back into Id after SubmitChanges.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
			Me._Id = value
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChartOfAccountsID", DbType:="BigInt")>  _
	Public Property ChartOfAccountsID() As System.Nullable(Of Long)
		Get
			Return Me._ChartOfAccountsID
		End Get
		Set
			Me._ChartOfAccountsID = value
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As System.Nullable(Of Date)
		Get
			Return Me._CreateDate
		End Get
		Set
			Me._CreateDate = value
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
	Public Property ChangedDate() As System.Nullable(Of Date)
		Get
			Return Me._ChangedDate
		End Get
		Set
			Me._ChangedDate = value
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ChartOfAccountID", Storage:="_GL_ChartOfAccounts", ThisKey:="ChartOfAccountsID", OtherKey:="Id", IsForeignKey:=true)>  _
	Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
		Get
			' On a record read through a DataContext with deferred loading, the first read here
			' may query the database.
			Return Me._GL_ChartOfAccounts.Entity
		End Get
		Set
			' This changes only the reference; ChartOfAccountsID is a separate field and keeps its
			' value.
			Me._GL_ChartOfAccounts.Entity = value
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DeptID", Storage:="_Main_Departments", ThisKey:="DepartmentID,DepartmentID,DepartmentID", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property Main_Departments() As Main_Departments
		Get
			Return Me._Main_Departments.Entity
		End Get
		Set
			Me._Main_Departments.Entity = value
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="VendorId", Storage:="_Main_Vendors", ThisKey:="VendorID,VendorID,VendorID", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property Main_Vendors() As Main_Vendors
		Get
			Return Me._Main_Vendors.Entity
		End Get
		Set
			Me._Main_Vendors.Entity = value
		End Set
	End Property

	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, Main_VendorDetails.PropertyChangingEventArgs)
	End Sub

	''' <summary>
	''' Unlike SendPropertyChanging, this creates new arguments carrying the given property name on
	''' every call.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
	End Sub

End Class
