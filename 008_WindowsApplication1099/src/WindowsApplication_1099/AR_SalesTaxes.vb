' Maps one sales tax row for LINQ to SQL: a short code, a description, a required single-precision
' rate, a database-generated identity key and two timestamps. Setters follow the same pattern of
' comparing values and, only on a change, raising PropertyChanging before the store and
' PropertyChanged after it. The row has no foreign key of its own; customers and second locations
' refer to it through their IdSalesTaxes column. Each of the two child EntitySets has attach and
' detach callbacks that set the child's AR_SalesTaxes reference to this tax or to Nothing, so
' editing either collection also updates the child side.
Imports System.ComponentModel
Imports System.Data.Linq

Namespace WindowsApplication_1099
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class AR_SalesTaxes
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	''' <summary>
	''' One shared args object with an empty property name is reused for every PropertyChanging
	''' raise, so listeners cannot tell from it which property is changing.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _SalesTaxID As String
	
	Private _Description As String
	
	''' <summary>
	''' The column is NOT NULL, so the field is a plain Single that reads 0 on a new object until a
	''' rate is assigned.
	''' </summary>
	Private _SalesTaxRate As Single
	
	Private _Id As Long
	
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangedDate As System.Nullable(Of Date)
	
	Private _AR_Customers As EntitySet(Of AR_Customers)
	
	Private _AR_SecondLocation As EntitySet(Of AR_SecondLocation)
	
    Public Sub New()
        MyBase.New
		' Both collections get callbacks so that adding or removing a customer or second location
		' keeps that child's AR_SalesTaxes link in step.
		Me._AR_Customers = New EntitySet(Of AR_Customers)(AddressOf Me.attach_AR_Customers, AddressOf Me.detach_AR_Customers)
		Me._AR_SecondLocation = New EntitySet(Of AR_SecondLocation)(AddressOf Me.attach_AR_SecondLocation, AddressOf Me.detach_AR_SecondLocation)
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesTaxID", DbType:="NVarChar(8)")>  _
	Public Property SalesTaxID() As String
		Get
			Return Me._SalesTaxID
		End Get
		Set
			If (String.Equals(Me._SalesTaxID, value) = false) Then
				Me.SendPropertyChanging
				Me._SalesTaxID = value
				Me.SendPropertyChanged("SalesTaxID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(30)")>  _
	Public Property Description() As String
		Get
			Return Me._Description
		End Get
		Set
			If (String.Equals(Me._Description, value) = false) Then
				Me.SendPropertyChanging
				Me._Description = value
				Me.SendPropertyChanged("Description")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesTaxRate", DbType:="Real NOT NULL")>  _
	Public Property SalesTaxRate() As Single
		Get
			Return Me._SalesTaxRate
		End Get
		Set
			' Plain equality on Single: assigning 0.07 when 0.07 is stored raises nothing, but NaN
			' = NaN is False, so assigning NaN over NaN raises both events every time.
			If ((Me._SalesTaxRate = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._SalesTaxRate = value
				Me.SendPropertyChanged("SalesTaxRate")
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As System.Nullable(Of Date)
		Get
			Return Me._CreateDate
		End Get
		Set
			' Nullable equality treats two Nothing values as equal and a value against Nothing as
			' unequal.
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
	''' Holds the customers whose IdSalesTaxes equals this row's Id.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="SalesTaxesID", Storage:="_AR_Customers", ThisKey:="Id,Id", OtherKey:="IdSalesTaxes,IdSalesTaxes", DeleteRule:="NO ACTION")>  _
	Public Property AR_Customers() As EntitySet(Of AR_Customers)
		Get
			Return Me._AR_Customers
		End Get
		Set
			' Assign replaces the contents of the existing set, so the callbacks wired in the
			' constructor stay in effect.
			Me._AR_Customers.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' Holds the second locations whose IdSalesTaxes equals this row's Id.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="SalesTaxesID", Storage:="_AR_SecondLocation", ThisKey:="Id,Id", OtherKey:="IdSalesTaxes,IdSalesTaxes", DeleteRule:="NO ACTION")>  _
	Public Property AR_SecondLocation() As EntitySet(Of AR_SecondLocation)
		Get
			Return Me._AR_SecondLocation
		End Get
		Set
			' Assign replaces the contents of the existing set, so the callbacks wired in the
			' constructor stay in effect.
			Me._AR_SecondLocation.Assign(value)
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
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		' A new args object carries the property name on each call.
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
	''' <summary>
	''' Marks this tax as changing, then points the added customer at this tax.
	''' </summary>
	Private Sub attach_AR_Customers(ByVal entity As AR_Customers)
		Me.SendPropertyChanging
		entity.AR_SalesTaxes = Me
	End Sub
	
	''' <summary>
	''' Marks this tax as changing, then clears the removed customer's link.
	''' </summary>
	Private Sub detach_AR_Customers(ByVal entity As AR_Customers)
		Me.SendPropertyChanging
		entity.AR_SalesTaxes = Nothing
	End Sub
	
	''' <summary>
	''' Marks this tax as changing, then points the added second location at this tax.
	''' </summary>
	Private Sub attach_AR_SecondLocation(ByVal entity As AR_SecondLocation)
		Me.SendPropertyChanging
		entity.AR_SalesTaxes = Me
	End Sub
	
	''' <summary>
	''' Marks this tax as changing, then clears the removed second location's link.
	''' </summary>
	Private Sub detach_AR_SecondLocation(ByVal entity As AR_SecondLocation)
		Me.SendPropertyChanging
		entity.AR_SalesTaxes = Nothing
	End Sub
End Class
End Namespace
