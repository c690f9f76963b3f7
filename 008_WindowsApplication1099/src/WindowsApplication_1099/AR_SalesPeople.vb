' Maps one sales person row for LINQ to SQL: text name and SSN columns, a database-generated
' identity key, a nullable address foreign key and two timestamps. Each setter compares the old
' and new value and, only on a real change, raises PropertyChanging before storing and
' PropertyChanged after, so a change tracker or bound control sees the edit. The related address
' lives in an EntityRef that the Main_AddressInfo setter keeps in step with AddressID. Invoices
' live in an EntitySet whose attach and detach callbacks point each invoice back at this person or
' clear that link.
Imports System.ComponentModel
Imports System.Data.Linq

Namespace WindowsApplication_1099
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class AR_SalesPeople
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	''' <summary>
	''' One shared args object with an empty property name is reused for every PropertyChanging
	''' raise, so no allocation happens per change, but listeners cannot tell from it which property
	''' is about to change.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _SalesPersonID As String
	
	Private _SSN As String
	
	Private _FName As String
	
	Private _MName As String
	
	Private _LName As String
	
	Private _Id As Long
	
	Private _AddressID As System.Nullable(Of Long)
	
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangedDate As System.Nullable(Of Date)
	
	Private _Main_AddressInfo As EntityRef(Of Main_AddressInfo)
	
	Private _AR_Invoices As EntitySet(Of AR_Invoices)
	
    Public Sub New()
        MyBase.New
		' Resets the reference to its default state, in which no address has been loaded or
		' assigned yet.
		Me._Main_AddressInfo = CType(Nothing,EntityRef(Of Main_AddressInfo))
		' These callbacks run whenever an invoice is added to or removed from the set, so the
		' invoice's AR_SalesPeople side follows the collection.
		Me._AR_Invoices = New EntitySet(Of AR_Invoices)(AddressOf Me.attach_AR_Invoices, AddressOf Me.detach_AR_Invoices)
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesPersonID", DbType:="NVarChar(20) NOT NULL", CanBeNull:=false)>  _
	Public Property SalesPersonID() As String
		Get
			Return Me._SalesPersonID
		End Get
		Set
			' The shared String.Equals accepts Nothing on either side, and assigning the current
			' value raises no events and leaves the entity unmarked.
			If (String.Equals(Me._SalesPersonID, value) = false) Then
				Me.SendPropertyChanging
				Me._SalesPersonID = value
				Me.SendPropertyChanged("SalesPersonID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SSN", DbType:="NVarChar(30)")>  _
	Public Property SSN() As String
		Get
			Return Me._SSN
		End Get
		Set
			If (String.Equals(Me._SSN, value) = false) Then
				Me.SendPropertyChanging
				Me._SSN = value
				Me.SendPropertyChanged("SSN")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FName", DbType:="NVarChar(30)")>  _
	Public Property FName() As String
		Get
			Return Me._FName
		End Get
		Set
			If (String.Equals(Me._FName, value) = false) Then
				Me.SendPropertyChanging
				Me._FName = value
				Me.SendPropertyChanged("FName")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MName", DbType:="NVarChar(30)")>  _
	Public Property MName() As String
		Get
			Return Me._MName
		End Get
		Set
			If (String.Equals(Me._MName, value) = false) Then
				Me.SendPropertyChanging
				Me._MName = value
				Me.SendPropertyChanged("MName")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LName", DbType:="NVarChar(50)")>  _
	Public Property LName() As String
		Get
			Return Me._LName
		End Get
		Set
			If (String.Equals(Me._LName, value) = false) Then
				Me.SendPropertyChanging
				Me._LName = value
				Me.SendPropertyChanged("LName")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The database generates this key, and after an insert the new value is read back into this
	''' property.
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddressID", DbType:="BigInt")>  _
	Public Property AddressID() As System.Nullable(Of Long)
		Get
			Return Me._AddressID
		End Get
		Set
			' Nullable equality treats two Nothing values as equal and a value against Nothing as
			' unequal, so clearing a set key counts as a change.
			If (Me._AddressID.Equals(value) = false) Then
				' Once the address entity is loaded or assigned, the key may only change through
				' Main_AddressInfo; changing the raw key here would leave it disagreeing with the
				' reference, so the setter throws instead.
				If Me._Main_AddressInfo.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.SendPropertyChanging
				Me._AddressID = value
				Me.SendPropertyChanged("AddressID")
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
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AddressID", Storage:="_Main_AddressInfo", ThisKey:="AddressID,AddressID,AddressID,AddressID,AddressID,AddressID", OtherKey:="Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property Main_AddressInfo() As Main_AddressInfo
		Get
			Return Me._Main_AddressInfo.Entity
		End Get
		Set
			Dim previousValue As Main_AddressInfo = Me._Main_AddressInfo.Entity
			' Runs when the entity differs or when nothing has been loaded or assigned yet; for
			' example, assigning Nothing on a new object still passes because
			' HasLoadedOrAssignedValue is False, and it marks the reference as assigned.
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Main_AddressInfo.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					' The reference is cleared before the old address's collection is updated, so
					' any call back into this setter during that removal finds Nothing already in
					' place and returns without recursing.
					Me._Main_AddressInfo.Entity = Nothing
					previousValue.AR_SalesPeople.Remove(Me)
				End If
				Me._Main_AddressInfo.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					' After joining the new address's collection, the key is written straight to
					' the field, because the AddressID setter would throw now that the reference
					' holds a value.
					value.AR_SalesPeople.Add(Me)
                    Me._AddressID = CType(value.Id,Long)
                    Me._AddressID = CType(value.Id,Long)
                    Me._AddressID = CType(value.Id,Long)
                    Me._AddressID = CType(value.Id,Long)
                    Me._AddressID = CType(value.Id,Long)
                    Me._AddressID = CType(value.Id,Long)
                Else
                    ' With no address the foreign key becomes Nothing, which is stored as a NULL
                    ' column.
                    Me._AddressID = Nothing
                    Me._AddressID = Nothing
                    Me._AddressID = Nothing
                    Me._AddressID = Nothing
                    Me._AddressID = Nothing
                    Me._AddressID = Nothing
				End If
				' Only Main_AddressInfo is announced; no PropertyChanged is raised for AddressID
				' even though its field changed above.
				Me.SendPropertyChanged("Main_AddressInfo")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="SalesPeopleID", Storage:="_AR_Invoices", ThisKey:="Id", OtherKey:="SalesPersonID", DeleteRule:="NO ACTION")>  _
	Public Property AR_Invoices() As EntitySet(Of AR_Invoices)
		Get
			Return Me._AR_Invoices
		End Get
		Set
			' Assign replaces the set's contents rather than the EntitySet object, so the
			' callbacks wired in the constructor stay in effect for the new items.
			Me._AR_Invoices.Assign(value)
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		' Checks for subscribers first, so raising costs nothing when no listener is attached.
		If (Not (Me.PropertyChangingEvent) Is Nothing) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	''' <summary>
	''' Unlike the changing event, this one carries the property name in a new args object on each
	''' call.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
	''' <summary>
	''' Marks this person as changing, then points the added invoice at this person so both sides of
	''' the link agree.
	''' </summary>
	Private Sub attach_AR_Invoices(ByVal entity As AR_Invoices)
		Me.SendPropertyChanging
		entity.AR_SalesPeople = Me
	End Sub
	
	''' <summary>
	''' Marks this person as changing, then clears the removed invoice's link to this person.
	''' </summary>
	Private Sub detach_AR_Invoices(ByVal entity As AR_Invoices)
		Me.SendPropertyChanging
		entity.AR_SalesPeople = Nothing
	End Sub
End Class
End Namespace
