Option Strict Off
Option Explicit On

Namespace WindowsApplication_1099
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class AR_Shippers
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _ShipperID As String
	
	Private _Name As String
	
	Private _CustomerCode As String
	
	Private _Website As String
	
	Private _Id As Long
	
	Private _IdAddress As System.Nullable(Of Long)
	
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangedDate As System.Nullable(Of Date)
	
	Private _Main_AddressInfo As System.Data.Linq.EntityRef(Of Main_AddressInfo)
	
	Private _AR_Invoices As System.Data.Linq.EntitySet(Of AR_Invoices)
	
	Public Sub New()
		MyBase.New
		Me._Main_AddressInfo = New System.Data.Linq.EntityRef(Of Main_AddressInfo)
		Me._AR_Invoices = New System.Data.Linq.EntitySet(Of AR_Invoices)(AddressOf Me.attach_AR_Invoices, AddressOf Me.detach_AR_Invoices)
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipperID", DbType:="NVarChar(8)")>  _
	Public Property ShipperID() As String
		Get
			Return Me._ShipperID
		End Get
		Set
			If (String.Equals(Me._ShipperID, value) = false) Then
				Me.SendPropertyChanging
				Me._ShipperID = value
				Me.SendPropertyChanged("ShipperID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Name", DbType:="NVarChar(50)")>  _
	Public Property Name() As String
		Get
			Return Me._Name
		End Get
		Set
			If (String.Equals(Me._Name, value) = false) Then
				Me.SendPropertyChanging
				Me._Name = value
				Me.SendPropertyChanged("Name")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerCode", DbType:="NVarChar(30)")>  _
	Public Property CustomerCode() As String
		Get
			Return Me._CustomerCode
		End Get
		Set
			If (String.Equals(Me._CustomerCode, value) = false) Then
				Me.SendPropertyChanging
				Me._CustomerCode = value
				Me.SendPropertyChanged("CustomerCode")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Website", DbType:="NVarChar(50)")>  _
	Public Property Website() As String
		Get
			Return Me._Website
		End Get
		Set
			If (String.Equals(Me._Website, value) = false) Then
				Me.SendPropertyChanging
				Me._Website = value
				Me.SendPropertyChanged("Website")
			End If
		End Set
	End Property
	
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
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ShipperAddressID", Storage:="_Main_AddressInfo", ThisKey:="IdAddress", OtherKey:="Id", IsForeignKey:=true)>  _
	Public Property Main_AddressInfo() As Main_AddressInfo
		Get
			Return Me._Main_AddressInfo.Entity
		End Get
		Set
			Dim previousValue As Main_AddressInfo = Me._Main_AddressInfo.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Main_AddressInfo.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._Main_AddressInfo.Entity = Nothing
					previousValue.AR_Shippers.Remove(Me)
				End If
				Me._Main_AddressInfo.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.AR_Shippers.Add(Me)
					Me._IdAddress = value.Id
				Else
					Me._IdAddress = Nothing
				End If
				Me.SendPropertyChanged("Main_AddressInfo")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ShippersID", Storage:="_AR_Invoices", ThisKey:="Id", OtherKey:="ShippedInfoID", DeleteRule:="NO ACTION")>  _
	Public Property AR_Invoices() As System.Data.Linq.EntitySet(Of AR_Invoices)
		Get
			Return Me._AR_Invoices
		End Get
		Set
			Me._AR_Invoices.Assign(value)
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Me.PropertyChangingEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		If ((Me.PropertyChangedEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
	Private Sub attach_AR_Invoices(ByVal entity As AR_Invoices)
		Me.SendPropertyChanging
		entity.AR_Shippers = Me
	End Sub
	
	Private Sub detach_AR_Invoices(ByVal entity As AR_Invoices)
		Me.SendPropertyChanging
		entity.AR_Shippers = Nothing
	End Sub
End Class
End Namespace
