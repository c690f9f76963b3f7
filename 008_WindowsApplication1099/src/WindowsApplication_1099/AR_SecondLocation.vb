' Maps one row of a database table to an object for LINQ to SQL, holding scalar column values and
' four foreign-key references to related entities. Each setter does nothing when the new value
' equals the current one. Otherwise it raises PropertyChanging before storing the value and
' PropertyChanged after, so a change tracker can see the object before and after the edit. The
' association setters keep both sides in step: they move this object between the related entities'
' AR_SecondLocation collections and copy the related entity's Id into the matching key field.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Collections.Generic
Imports System.ComponentModel

Namespace WindowsApplication_1099
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class AR_SecondLocation
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	
	''' <summary>
	''' One shared argument object with an empty property name is reused for every PropertyChanging
	''' raise, so no allocation happens per change, but listeners are not told which property is
	''' about to change.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _ShipID As String
	
	Private _ShipName As String
	
	Private _SalesTaxStatus As System.Nullable(Of Short)
	
	Private _Id As Long
	
	Private _IdAddress As System.Nullable(Of Long)
	
	Private _IdCustomer As System.Nullable(Of Long)
	
	Private _IdSalesTaxes As System.Nullable(Of Long)
	
	Private _IdDepartment As System.Nullable(Of Long)
	
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangedDate As System.Nullable(Of Date)
	
	''' <summary>
	''' EntityRef holds the related entity, and its HasLoadedOrAssignedValue flag tells whether it
	''' has been loaded or set, which the setters below test.
	''' </summary>
	Private _Main_AddressInfo As EntityRef(Of Main_AddressInfo)
	
	Private _AR_Customers As EntityRef(Of AR_Customers)
	
	Private _Main_Departments As EntityRef(Of Main_Departments)
	
	Private _AR_SalesTaxes As EntityRef(Of AR_SalesTaxes)
	
	''' <summary>
	''' Creates empty EntityRef wrappers so getters and setters can read and write .Entity without
	''' null checks; each returns Nothing until loaded or assigned.
	''' </summary>
	Public Sub New()
		MyBase.New
		Me._Main_AddressInfo = New EntityRef(Of Main_AddressInfo)
		Me._AR_Customers = New EntityRef(Of AR_Customers)
		Me._Main_Departments = New EntityRef(Of Main_Departments)
		Me._AR_SalesTaxes = New EntityRef(Of AR_SalesTaxes)
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipID", DbType:="NVarChar(8)")>  _
	Public Property ShipID() As String
		Get
			Return Me._ShipID
		End Get
		Set
			' The shared String.Equals accepts Nothing on either side, so setting Nothing over
			' Nothing raises no events.
			If (String.Equals(Me._ShipID, value) = false) Then
				Me.SendPropertyChanging
				Me._ShipID = value
				Me.SendPropertyChanged("ShipID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipName", DbType:="NVarChar(50)")>  _
	Public Property ShipName() As String
		Get
			Return Me._ShipName
		End Get
		Set
			If (String.Equals(Me._ShipName, value) = false) Then
				Me.SendPropertyChanging
				Me._ShipName = value
				Me.SendPropertyChanged("ShipName")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesTaxStatus", DbType:="SmallInt")>  _
	Public Property SalesTaxStatus() As System.Nullable(Of Short)
		Get
			Return Me._SalesTaxStatus
		End Get
		Set
			' Nullable.Equals treats two empty values as equal and an empty value as unequal to
			' any number, e.g. Nothing versus 1 counts as a change.
			If (Me._SalesTaxStatus.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._SalesTaxStatus = value
				Me.SendPropertyChanged("SalesTaxStatus")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The database generates this identity key, and AutoSync.OnInsert reads it back after an
	''' insert, so a new object keeps its in-memory value until changes are submitted.
	''' </summary>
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idAddress", Storage:="_IdAddress", DbType:="BigInt")>  _
	Public Property IdAddress() As System.Nullable(Of Long)
		Get
			Return Me._IdAddress
		End Get
		Set
			If (Me._IdAddress.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IdAddress = value
				Me.SendPropertyChanged("IdAddress")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idCustomer", Storage:="_IdCustomer", DbType:="BigInt")>  _
	Public Property IdCustomer() As System.Nullable(Of Long)
		Get
			Return Me._IdCustomer
		End Get
		Set
			If (Me._IdCustomer.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IdCustomer = value
				Me.SendPropertyChanged("IdCustomer")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idSalesTaxes", Storage:="_IdSalesTaxes", DbType:="BigInt")>  _
	Public Property IdSalesTaxes() As System.Nullable(Of Long)
		Get
			Return Me._IdSalesTaxes
		End Get
		Set
			If (Me._IdSalesTaxes.Equals(value) = false) Then
				' Once the AR_SalesTaxes reference is loaded or assigned, changing the raw key
				' here would disagree with it, so the setter throws; change the key through the
				' AR_SalesTaxes property instead. Of the key setters, only this one has the check.
				If Me._AR_SalesTaxes.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._IdSalesTaxes = value
				Me.SendPropertyChanged("IdSalesTaxes")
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As System.Nullable(Of Date)
		Get
			Return Me._CreateDate
		End Get
		Set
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
	
	''' <summary>
	''' Related address row, joined by IdAddress to its Id; the setter updates both the reference
	''' and IdAddress.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_Main_AddressInfo", ThisKey:="IdAddress,IdAddress,IdAddress,IdAddress,IdAddress,IdAddress", OtherKey:="Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property Main_AddressInfo() As Main_AddressInfo
		Get
			Return Me._Main_AddressInfo.Entity
		End Get
		Set
			Dim previousValue As Main_AddressInfo = Me._Main_AddressInfo.Entity
			' Also runs when the reference was never loaded or assigned, so assigning Nothing to
			' an unloaded reference still marks it as assigned.
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Main_AddressInfo.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					' The reference is cleared before this object leaves the old parent's
					' collection, so it no longer points at that parent while the collection
					' changes.
					Me._Main_AddressInfo.Entity = Nothing
					previousValue.AR_SecondLocation.Remove(Me)
				End If
				Me._Main_AddressInfo.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.AR_SecondLocation.Add(Me)
					' Writes the backing field, not the IdAddress property, so the key follows the
					' entity without a second round of events; assigning an address whose Id is 42
					' leaves IdAddress at 42.
					Me._IdAddress = value.Id
					Me._IdAddress = value.Id
					Me._IdAddress = value.Id
					Me._IdAddress = value.Id
					Me._IdAddress = value.Id
					Me._IdAddress = value.Id
				Else
					' Removing the related entity also empties the key, so the row is saved with a
					' null column.
					Me._IdAddress = Nothing
					Me._IdAddress = Nothing
					Me._IdAddress = Nothing
					Me._IdAddress = Nothing
					Me._IdAddress = Nothing
					Me._IdAddress = Nothing
				End If
				' Only the association name is announced; listeners bound to IdAddress get no
				' separate notice of the key change.
				Me.SendPropertyChanged("Main_AddressInfo")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CustomerID", Storage:="_AR_Customers", ThisKey:="IdCustomer,IdCustomer,IdCustomer,IdCustomer,IdCustomer", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property AR_Customers() As AR_Customers
		Get
			Return Me._AR_Customers.Entity
		End Get
		Set
			Dim previousValue As AR_Customers = Me._AR_Customers.Entity
			' Same rule as the address setter: a different customer, or a reference never loaded
			' or assigned, lets the change proceed.
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._AR_Customers.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._AR_Customers.Entity = Nothing
					previousValue.AR_SecondLocation.Remove(Me)
				End If
				Me._AR_Customers.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					' Adds this object to the new customer's collection, then copies that
					' customer's Id into the key field.
					value.AR_SecondLocation.Add(Me)
					Me._IdCustomer = value.Id
					Me._IdCustomer = value.Id
					Me._IdCustomer = value.Id
					Me._IdCustomer = value.Id
					Me._IdCustomer = value.Id
				Else
					Me._IdCustomer = Nothing
					Me._IdCustomer = Nothing
					Me._IdCustomer = Nothing
					Me._IdCustomer = Nothing
					Me._IdCustomer = Nothing
				End If
				Me.SendPropertyChanged("AR_Customers")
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
			' Same move-between-collections and key-copy steps as the other association setters,
			' here for the department.
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Main_Departments.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._Main_Departments.Entity = Nothing
					previousValue.AR_SecondLocation.Remove(Me)
				End If
				Me._Main_Departments.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.AR_SecondLocation.Add(Me)
					Me._IdDepartment = value.Id
					Me._IdDepartment = value.Id
					Me._IdDepartment = value.Id
					Me._IdDepartment = value.Id
					Me._IdDepartment = value.Id
				Else
					' With no department the key becomes null.
					Me._IdDepartment = Nothing
					Me._IdDepartment = Nothing
					Me._IdDepartment = Nothing
					Me._IdDepartment = Nothing
					Me._IdDepartment = Nothing
				End If
				Me.SendPropertyChanged("Main_Departments")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="SalesTaxesID", Storage:="_AR_SalesTaxes", ThisKey:="IdSalesTaxes,IdSalesTaxes", OtherKey:="Id,Id", IsForeignKey:=true)>  _
	Public Property AR_SalesTaxes() As AR_SalesTaxes
		Get
			Return Me._AR_SalesTaxes.Entity
		End Get
		Set
			Dim previousValue As AR_SalesTaxes = Me._AR_SalesTaxes.Entity
			' Same change rule as the other associations, for the sales-tax row.
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._AR_SalesTaxes.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._AR_SalesTaxes.Entity = Nothing
					previousValue.AR_SecondLocation.Remove(Me)
				End If
				Me._AR_SalesTaxes.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.AR_SecondLocation.Add(Me)
					' Setting the field directly matters here: going through IdSalesTaxes would
					' throw, because the reference now has an assigned value.
					Me._IdSalesTaxes = value.Id
					Me._IdSalesTaxes = value.Id
				Else
					Me._IdSalesTaxes = Nothing
					Me._IdSalesTaxes = Nothing
				End If
				Me.SendPropertyChanged("AR_SalesTaxes")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Raised by SendPropertyChanging before any field is written.
	''' </summary>
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' PropertyChangingEvent is the event's backing delegate; the handler runs only when one is
	''' attached. Subclasses can override to intercept every change.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		If ((Me.PropertyChangingEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	''' <summary>
	''' A new argument object carrying the property name is created for each raise, unlike the
	''' shared one used for changing.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		If ((Me.PropertyChangedEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class
End Namespace
