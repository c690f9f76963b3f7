' Maps one database row of reserved general-ledger account values for a department to an object
' that LINQ to SQL can load, track and save. Each mapped property follows one pattern: its setter
' compares the new value with the stored field and, only when they differ, raises
' PropertyChanging, stores the value, then raises PropertyChanged with the property's name. The
' two protected Send methods are the only places these events are raised, so a subclass can
' override them to see every change. The Id key is produced by the database and copied back into
' the object after an insert.
Option Strict Off
Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions

Namespace WindowsApplication_1099
	''' <summary>
	''' With no Name given, LINQ to SQL maps this class to a table named after the class.
	''' </summary>
	<Table()>  _
	Public Class GL_ReservedAccountsGL
		Implements INotifyPropertyChanging, INotifyPropertyChanged
		
		''' <summary>
		''' One shared args object with an empty property name is reused for every PropertyChanging
		''' raise. Handlers of that event therefore cannot tell which property is about to change;
		''' only PropertyChanged carries the name.
		''' </summary>
		Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
		
		Private _DepartmentID As String
		
		''' <summary>
		''' Nothing in any of these Nullable fields stands for a NULL column value.
		''' </summary>
		Private _CashInBank As Nullable(Of Double)
		
		Private _ARPrimary As Nullable(Of Double)
		
		Private _ARCreditCard As Nullable(Of Double)
		
		Private _AdjustmentsToAR As Nullable(Of Double)
		
		Private _InventoryPrimary As Nullable(Of Double)
		
		Private _BeginningInventory As Nullable(Of Double)
		
		Private _EndingInventory As Nullable(Of Double)
		
		Private _AP As Nullable(Of Double)
		
		Private _APDiscountsTaken As Nullable(Of Double)
		
		Private _SalesTaxPayable As Nullable(Of Double)
		
		Private _CustomerCredit As Nullable(Of Double)
		
		Private _DiscountsGivenOnSale As Nullable(Of Double)
		
		Private _FreightChargesCollected As Nullable(Of Double)
		
		Private _ARDefaultSalesAccount As Nullable(Of Double)
		
		Private _MiscIncome As Nullable(Of Double)
		
		Private _ARDepositOnSale As Nullable(Of Double)
		
		Private _ARCashCredit As Nullable(Of Double)
		
		Private _Id As Long
		
		''' <summary>
		''' Nothing is initialised here, so a new instance starts with DepartmentID and every amount
		''' set to Nothing and Id set to 0 until an insert fills it.
		''' </summary>
		Public Sub New()
			MyBase.New
		End Sub
		
		''' <summary>
		''' Storage lets LINQ to SQL write the field directly when it builds objects from query
		''' rows, so loading raises no change events. The NVarChar(10) limit is not checked by this
		''' setter.
		''' </summary>
		<Column(Storage:="_DepartmentID", DbType:="NVarChar(10)")>  _
		Public Property DepartmentID() As String
			Get
				Return Me._DepartmentID
			End Get
			Set
				' The shared String.Equals compares ordinally and case-sensitively. Nothing
				' replaced by an empty string counts as a change, and so does "abc" replaced by
				' "ABC"; Nothing over Nothing does not.
				If (String.Equals(Me._DepartmentID, value) = false) Then
					' Raising before the assignment lets listeners still read the old value, which
					' change tracking relies on to remember the original state.
					Me.SendPropertyChanging
					Me._DepartmentID = value
					' The name string must match the property name exactly, or bindings listening
					' for this property will not refresh.
					Me.SendPropertyChanged("DepartmentID")
				End If
			End Set
		End Property
		
		<Column(Storage:="_CashInBank", DbType:="Float")>  _
		Public Property CashInBank() As Nullable(Of Double)
			Get
				Return Me._CashInBank
			End Get
			Set
				' Nullable Equals treats two Nothing values as equal, so assigning Nothing over
				' Nothing raises no events. Assigning 0 over Nothing differs and raises both
				' events, while 5.0 over 5.0 raises neither.
				If (Me._CashInBank.Equals(value) = false) Then
					' The same changing, assigning, changed order repeats in every setter below,
					' and the events fire only when the stored value really changes.
					Me.SendPropertyChanging
					Me._CashInBank = value
					Me.SendPropertyChanged("CashInBank")
				End If
			End Set
		End Property
		
		<Column(Storage:="_ARPrimary", DbType:="Float")>  _
		Public Property ARPrimary() As Nullable(Of Double)
			Get
				Return Me._ARPrimary
			End Get
			Set
				If (Me._ARPrimary.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._ARPrimary = value
					Me.SendPropertyChanged("ARPrimary")
				End If
			End Set
		End Property
		
		<Column(Storage:="_ARCreditCard", DbType:="Float")>  _
		Public Property ARCreditCard() As Nullable(Of Double)
			Get
				Return Me._ARCreditCard
			End Get
			Set
				If (Me._ARCreditCard.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._ARCreditCard = value
					Me.SendPropertyChanged("ARCreditCard")
				End If
			End Set
		End Property
		
		<Column(Storage:="_AdjustmentsToAR", DbType:="Float")>  _
		Public Property AdjustmentsToAR() As Nullable(Of Double)
			Get
				Return Me._AdjustmentsToAR
			End Get
			Set
				If (Me._AdjustmentsToAR.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._AdjustmentsToAR = value
					Me.SendPropertyChanged("AdjustmentsToAR")
				End If
			End Set
		End Property
		
		<Column(Storage:="_InventoryPrimary", DbType:="Float")>  _
		Public Property InventoryPrimary() As Nullable(Of Double)
			Get
				Return Me._InventoryPrimary
			End Get
			Set
				If (Me._InventoryPrimary.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._InventoryPrimary = value
					Me.SendPropertyChanged("InventoryPrimary")
				End If
			End Set
		End Property
		
		<Column(Storage:="_BeginningInventory", DbType:="Float")>  _
		Public Property BeginningInventory() As Nullable(Of Double)
			Get
				Return Me._BeginningInventory
			End Get
			Set
				If (Me._BeginningInventory.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._BeginningInventory = value
					Me.SendPropertyChanged("BeginningInventory")
				End If
			End Set
		End Property
		
		<Column(Storage:="_EndingInventory", DbType:="Float")>  _
		Public Property EndingInventory() As Nullable(Of Double)
			Get
				Return Me._EndingInventory
			End Get
			Set
				If (Me._EndingInventory.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._EndingInventory = value
					Me.SendPropertyChanged("EndingInventory")
				End If
			End Set
		End Property
		
		<Column(Storage:="_AP", DbType:="Float")>  _
		Public Property AP() As Nullable(Of Double)
			Get
				Return Me._AP
			End Get
			Set
				If (Me._AP.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._AP = value
					Me.SendPropertyChanged("AP")
				End If
			End Set
		End Property
		
		<Column(Storage:="_APDiscountsTaken", DbType:="Float")>  _
		Public Property APDiscountsTaken() As Nullable(Of Double)
			Get
				Return Me._APDiscountsTaken
			End Get
			Set
				If (Me._APDiscountsTaken.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._APDiscountsTaken = value
					Me.SendPropertyChanged("APDiscountsTaken")
				End If
			End Set
		End Property
		
		<Column(Storage:="_SalesTaxPayable", DbType:="Float")>  _
		Public Property SalesTaxPayable() As Nullable(Of Double)
			Get
				Return Me._SalesTaxPayable
			End Get
			Set
				If (Me._SalesTaxPayable.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._SalesTaxPayable = value
					Me.SendPropertyChanged("SalesTaxPayable")
				End If
			End Set
		End Property
		
		<Column(Storage:="_CustomerCredit", DbType:="Float")>  _
		Public Property CustomerCredit() As Nullable(Of Double)
			Get
				Return Me._CustomerCredit
			End Get
			Set
				If (Me._CustomerCredit.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._CustomerCredit = value
					Me.SendPropertyChanged("CustomerCredit")
				End If
			End Set
		End Property
		
		<Column(Storage:="_DiscountsGivenOnSale", DbType:="Float")>  _
		Public Property DiscountsGivenOnSale() As Nullable(Of Double)
			Get
				Return Me._DiscountsGivenOnSale
			End Get
			Set
				If (Me._DiscountsGivenOnSale.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._DiscountsGivenOnSale = value
					Me.SendPropertyChanged("DiscountsGivenOnSale")
				End If
			End Set
		End Property
		
		<Column(Storage:="_FreightChargesCollected", DbType:="Float")>  _
		Public Property FreightChargesCollected() As Nullable(Of Double)
			Get
				Return Me._FreightChargesCollected
			End Get
			Set
				If (Me._FreightChargesCollected.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._FreightChargesCollected = value
					Me.SendPropertyChanged("FreightChargesCollected")
				End If
			End Set
		End Property
		
		<Column(Storage:="_ARDefaultSalesAccount", DbType:="Float")>  _
		Public Property ARDefaultSalesAccount() As Nullable(Of Double)
			Get
				Return Me._ARDefaultSalesAccount
			End Get
			Set
				If (Me._ARDefaultSalesAccount.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._ARDefaultSalesAccount = value
					Me.SendPropertyChanged("ARDefaultSalesAccount")
				End If
			End Set
		End Property
		
		<Column(Storage:="_MiscIncome", DbType:="Float")>  _
		Public Property MiscIncome() As Nullable(Of Double)
			Get
				Return Me._MiscIncome
			End Get
			Set
				If (Me._MiscIncome.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._MiscIncome = value
					Me.SendPropertyChanged("MiscIncome")
				End If
			End Set
		End Property
		
		<Column(Storage:="_ARDepositOnSale", DbType:="Float")>  _
		Public Property ARDepositOnSale() As Nullable(Of Double)
			Get
				Return Me._ARDepositOnSale
			End Get
			Set
				If (Me._ARDepositOnSale.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._ARDepositOnSale = value
					Me.SendPropertyChanged("ARDepositOnSale")
				End If
			End Set
		End Property
		
		<Column(Storage:="_ARCashCredit", DbType:="Float")>  _
		Public Property ARCashCredit() As Nullable(Of Double)
			Get
				Return Me._ARCashCredit
			End Get
			Set
				If (Me._ARCashCredit.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._ARCashCredit = value
					Me.SendPropertyChanged("ARCashCredit")
				End If
			End Set
		End Property
		
		''' <summary>
		''' The database assigns this identity value. AutoSync.OnInsert reads it back into _Id after
		''' SubmitChanges inserts the row, so Id is 0 on an unsaved object. The column is named id
		''' in the database while the property is Id.
		''' </summary>
		<Column(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, Name:="id")>  _
		Public Property Id() As Long
			Get
				Return Me._Id
			End Get
			Set
				' A plain Long comparison; assigning 0 to a new object leaves it unchanged and
				' raises nothing.
				If ((Me._Id = value)  _
							= false) Then
					Me.SendPropertyChanging
					Me._Id = value
					Me.SendPropertyChanged("Id")
				End If
			End Set
		End Property
		
		Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
		
		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
		
		''' <summary>
		''' PropertyChangingEvent is the hidden backing field Visual Basic creates for the event. It
		''' is Nothing while no handler is attached, so the event is raised only when someone
		''' listens.
		''' </summary>
		Protected Overridable Sub SendPropertyChanging()
			If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
						= true) Then
				RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
			End If
		End Sub
		
		''' <summary>
		''' A subclass overriding this or SendPropertyChanging takes over the notifications of every
		''' property setter above.
		''' </summary>
		Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
			If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
						= true) Then
				' Unlike the changing event, each call builds new args that carry the name passed
				' in by the setter.
				RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
			End If
		End Sub
	End Class
	
End Namespace
