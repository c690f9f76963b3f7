' Maps each user row to a LINQ to SQL entity whose Id the database assigns on insert. Every column
' setter compares old and new values and, only on a real change, raises PropertyChanging before
' storing and PropertyChanged with the property name after. Two EntitySets hold the child
' CompaniesList and HardwareList rows. Their attach and detach callbacks set or clear each child's
' CustomerUserList reference, so adding or removing a child updates both sides of the link.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel


<Table()>  _
Public Class CustomerUserList
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	''' <summary>
	''' One shared instance with an empty property name serves every changing notification, so no
	''' arguments object is allocated per set, but listeners are not told which property is about to
	''' change.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _Id As Long
	
	Private _UserName As String
	
	Private _UserModules As System.Nullable(Of Integer)
	
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangedDate As System.Nullable(Of Date)
	
	Private _PasswordHash As System.Nullable(Of Integer)
	
	Private _CompaniesList As EntitySet(Of CompaniesList)
	
	Private _HardwareList As EntitySet(Of HardwareList)
	
	Public Sub New()
		MyBase.New
		' The constructor wires the callbacks: the set calls the first delegate when an entity is
		' added and the second when one is removed.
		Me._CompaniesList = New EntitySet(Of CompaniesList)(AddressOf Me.attach_CompaniesList, AddressOf Me.detach_CompaniesList)
		Me._HardwareList = New EntitySet(Of HardwareList)(AddressOf Me.attach_HardwareList, AddressOf Me.detach_HardwareList)
	End Sub
	
	''' <summary>
	''' The database fills this identity column, and AutoSync.OnInsert reads the assigned value back
	''' after an insert.
	''' </summary>
	<Column(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
			' PropertyChanging has to come before the field is overwritten, because change
			' tracking keeps the original value when it is notified.
			If ((Me._Id = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UserName", DbType:="NVarChar(50)")>  _
	Public Property UserName() As String
		Get
			Return Me._UserName
		End Get
		Set
			' The shared String.Equals handles Nothing on either side, so assigning Nothing over
			' Nothing raises no events.
			If (String.Equals(Me._UserName, value) = false) Then
				Me.SendPropertyChanging
				Me._UserName = value
				Me.SendPropertyChanged("UserName")
			End If
		End Set
	End Property
	
	<Column(Storage:="_UserModules", DbType:="Int")>  _
	Public Property UserModules() As System.Nullable(Of Integer)
		Get
			Return Me._UserModules
		End Get
		Set
			' Nullable Equals treats two empty values as equal, so 5 to Nothing raises both events
			' but Nothing to Nothing raises neither.
			If (Me._UserModules.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._UserModules = value
				Me.SendPropertyChanged("UserModules")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CreateDate", DbType:="DateTime")>  _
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
	
	<Column(Storage:="_ChangedDate", DbType:="DateTime")>  _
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
	
	<Column(Storage:="_PasswordHash", DbType:="Int")>  _
	Public Property PasswordHash() As System.Nullable(Of Integer)
		Get
			Return Me._PasswordHash
		End Get
		Set
			If (Me._PasswordHash.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PasswordHash = value
				Me.SendPropertyChanged("PasswordHash")
			End If
		End Set
	End Property
	
	<Association(Name:="UserIDInfo", Storage:="_CompaniesList", ThisKey:="Id,Id", OtherKey:="UserID,UserID", DeleteRule:="NO ACTION")>  _
	Public Property CompaniesList() As EntitySet(Of CompaniesList)
		Get
			Return Me._CompaniesList
		End Get
		Set
			' Assign copies the given items into the existing set and does not replace the
			' reference, so the callbacks wired in the constructor stay attached.
			Me._CompaniesList.Assign(value)
		End Set
	End Property
	
	<Association(Name:="UserIDInfo", Storage:="_HardwareList", ThisKey:="Id,Id", OtherKey:="UsedID,UsedID", DeleteRule:="NO ACTION")>  _
	Public Property HardwareList() As EntitySet(Of HardwareList)
		Get
			Return Me._HardwareList
		End Get
		Set
			Me._HardwareList.Assign(value)
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub
	
	Private Sub attach_CompaniesList(ByVal entity As CompaniesList)
		' Setting the child's reference re-enters HardwareList.CustomerUserList, which stops
		' because that reference already points here.
		entity.CustomerUserList = Me
	End Sub
	
	Private Sub detach_CompaniesList(ByVal entity As CompaniesList)
		' This runs when a child leaves the set, and the cleared reference also empties the
		' child's UsedID.
		entity.CustomerUserList = Nothing
	End Sub
	
	Private Sub attach_HardwareList(ByVal entity As HardwareList)
		entity.CustomerUserList = Me
	End Sub
	
	Private Sub detach_HardwareList(ByVal entity As HardwareList)
		entity.CustomerUserList = Nothing
	End Sub
End Class
