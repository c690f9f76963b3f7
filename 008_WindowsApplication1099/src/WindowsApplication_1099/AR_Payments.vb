' Maps one payment row for LINQ to SQL, with each column attribute binding a public property to a
' private storage field. Every setter returns early when the value is unchanged. Otherwise it
' raises PropertyChanging before the write and PropertyChanged after it, which lets a change
' tracker capture the old state first. Two associations link the payment to its customer through
' CustomerID and to its detail rows through their PaymentID. The customer setter and the
' detail-set callbacks update both sides of these links together.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Collections.Generic
Imports System.ComponentModel

Namespace WindowsApplication_1099
	<Table()>
	Public Class AR_Payments
		Implements INotifyPropertyChanging, INotifyPropertyChanged
		
		''' <summary>
		''' One shared instance with an empty property name is reused for every PropertyChanging
		''' notification, so listeners learn only that this object is about to change, not which
		''' property.
		''' </summary>
		Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
		
		Private _Id As Long
		
		Private _CustomerID As System.Nullable(Of Long)
		
		Private _PaymentDate As System.Nullable(Of Date)
		
		Private _PaymentCheckNumber As String
		
		Private _PaymentAmount As System.Nullable(Of Decimal)
		
		Private _PaymentUsed As System.Nullable(Of Boolean)
		
		Private _CreateDate As System.Nullable(Of Date)
		
		Private _ChangedDate As System.Nullable(Of Date)
		
		Private _UserID As System.Nullable(Of Short)
		
		Private _PostID As System.Nullable(Of Long)
		
		Private _GLPosted As System.Nullable(Of Boolean)
		
		Private _AR_Customers As EntityRef(Of AR_Customers)
		
		Private _AR_PaymentDetails As EntitySet(Of AR_PaymentDetails)
		
		Public Sub New()
			MyBase.New
			Me._AR_Customers = New EntityRef(Of AR_Customers)
			' The callbacks make adding a detail to the set point that detail back at this
			' payment, and removing it clear that link.
			Me._AR_PaymentDetails = New EntitySet(Of AR_PaymentDetails)(AddressOf Me.attach_AR_PaymentDetails, AddressOf Me.detach_AR_PaymentDetails)
		End Sub
		
		''' <summary>
		''' The database generates the key as an identity, and AutoSync.OnInsert reads it back after
		''' insert, so a new unsaved payment reports 0 until changes are submitted.
		''' </summary>
		<Column(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
		Public Property Id() As Long
			Get
				Return Me._Id
			End Get
			Set
				' When the value is unchanged, neither event fires, so no change is recorded.
				If ((Me._Id = value)  _
							= false) Then
					Me.SendPropertyChanging
					Me._Id = value
					Me.SendPropertyChanged("Id")
				End If
			End Set
		End Property
		
		<Column(Storage:="_CustomerID", DbType:="BigInt")>  _
		Public Property CustomerID() As System.Nullable(Of Long)
			Get
				Return Me._CustomerID
			End Get
			Set
				If (Me._CustomerID.Equals(value) = false) Then
					' Once the customer reference has been loaded or assigned, the key cannot be
					' changed directly, so key and reference never disagree. For example, reading
					' AR_Customers and then setting CustomerID to 5 throws, and the change must go
					' through AR_Customers instead.
					If Me._AR_Customers.HasLoadedOrAssignedValue Then
						Throw New ForeignKeyReferenceAlreadyHasValueException
					End If
					Me.SendPropertyChanging
					Me._CustomerID = value
					Me.SendPropertyChanged("CustomerID")
				End If
			End Set
		End Property
		
		<Column(Storage:="_PaymentDate", DbType:="DateTime")>  _
		Public Property PaymentDate() As System.Nullable(Of Date)
			Get
				Return Me._PaymentDate
			End Get
			Set
				If (Me._PaymentDate.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._PaymentDate = value
					Me.SendPropertyChanged("PaymentDate")
				End If
			End Set
		End Property
		
		<Column(Storage:="_PaymentCheckNumber", DbType:="NVarChar(20)")>  _
		Public Property PaymentCheckNumber() As String
			Get
				Return Me._PaymentCheckNumber
			End Get
			Set
				' The shared String.Equals accepts Nothing on either side, so going from Nothing
				' to Nothing raises no events.
				If (String.Equals(Me._PaymentCheckNumber, value) = false) Then
					Me.SendPropertyChanging
					Me._PaymentCheckNumber = value
					Me.SendPropertyChanged("PaymentCheckNumber")
				End If
			End Set
		End Property
		
		<Column(Storage:="_PaymentAmount", DbType:="Decimal(18,2)")>  _
		Public Property PaymentAmount() As System.Nullable(Of Decimal)
			Get
				Return Me._PaymentAmount
			End Get
			Set
				' Nullable equality treats two empty values as equal but Nothing and 0 as
				' different, so setting 0 on an empty amount raises both events.
				If (Me._PaymentAmount.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._PaymentAmount = value
					Me.SendPropertyChanged("PaymentAmount")
				End If
			End Set
		End Property
		
		<Column(Storage:="_PaymentUsed", DbType:="Bit")>  _
		Public Property PaymentUsed() As System.Nullable(Of Boolean)
			Get
				Return Me._PaymentUsed
			End Get
			Set
				If (Me._PaymentUsed.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._PaymentUsed = value
					Me.SendPropertyChanged("PaymentUsed")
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
		
		<Column(Storage:="_UserID", DbType:="SmallInt")>  _
		Public Property UserID() As System.Nullable(Of Short)
			Get
				Return Me._UserID
			End Get
			Set
				If (Me._UserID.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._UserID = value
					Me.SendPropertyChanged("UserID")
				End If
			End Set
		End Property
		
		<Column(Storage:="_PostID", DbType:="BigInt")>  _
		Public Property PostID() As System.Nullable(Of Long)
			Get
				Return Me._PostID
			End Get
			Set
				If (Me._PostID.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._PostID = value
					Me.SendPropertyChanged("PostID")
				End If
			End Set
		End Property
		
		<Column(Storage:="_GLPosted", DbType:="Bit")>  _
		Public Property GLPosted() As System.Nullable(Of Boolean)
			Get
				Return Me._GLPosted
			End Get
			Set
				If (Me._GLPosted.Equals(value) = false) Then
					Me.SendPropertyChanging
					Me._GLPosted = value
					Me.SendPropertyChanged("GLPosted")
				End If
			End Set
		End Property
		
		<Association(Name:="CustomerID", Storage:="_AR_Customers", ThisKey:="CustomerID,CustomerID,CustomerID,CustomerID,CustomerID", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
		Public Property AR_Customers() As AR_Customers
			Get
				Return Me._AR_Customers.Entity
			End Get
			Set
				Dim previousValue As AR_Customers = Me._AR_Customers.Entity
				' The body also runs when the value is the same but nothing has been loaded or
				' assigned yet, so a first assignment of Nothing still marks the reference as
				' assigned.
				If ((Object.Equals(previousValue, value)  _
							= false)  _
							OrElse (Me._AR_Customers.HasLoadedOrAssignedValue = false)) Then
					Me.SendPropertyChanging
					If ((previousValue Is Nothing)  _
								= false) Then
						' The reference is cleared before removing this payment from the old
						' customer's collection. If that removal sets this property back to
						' Nothing, it then finds nothing to change and does not recurse.
						Me._AR_Customers.Entity = Nothing
						previousValue.AR_Payments.Remove(Me)
					End If
					Me._AR_Customers.Entity = value
					If ((value Is Nothing)  _
								= false) Then
						value.AR_Payments.Add(Me)
						' The key field is written directly rather than through CustomerID, whose
						' setter would throw now that the reference has been assigned.
						Me._CustomerID = value.Id
						Me._CustomerID = value.Id
						Me._CustomerID = value.Id
						Me._CustomerID = value.Id
						Me._CustomerID = value.Id
					Else
						' With no customer, the foreign key becomes empty as well.
						Me._CustomerID = CType(Nothing,System.Nullable(Of Long))
						Me._CustomerID = CType(Nothing,System.Nullable(Of Long))
						Me._CustomerID = CType(Nothing,System.Nullable(Of Long))
						Me._CustomerID = CType(Nothing,System.Nullable(Of Long))
						Me._CustomerID = CType(Nothing,System.Nullable(Of Long))
					End If
					Me.SendPropertyChanged("AR_Customers")
				End If
			End Set
		End Property
		
		<Association(Name:="PaymentID", Storage:="_AR_PaymentDetails", ThisKey:="Id", OtherKey:="PaymentID", DeleteRule:="NO ACTION")>  _
		Public Property AR_PaymentDetails() As EntitySet(Of AR_PaymentDetails)
			Get
				Return Me._AR_PaymentDetails
			End Get
			Set
				' Assign replaces the contents of the existing set rather than the set itself, so
				' the attach and detach callbacks stay wired.
				Me._AR_PaymentDetails.Assign(value)
			End Set
		End Property
		
		Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
		
		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
		
		Protected Overridable Sub SendPropertyChanging()
			' Checking the backing event field avoids raising when no handler is attached.
			If (Not (Me.PropertyChangingEvent) Is Nothing) Then
				RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
			End If
		End Sub
		
		Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
			' Arguments are created only when someone is subscribed.
			If (Not (Me.PropertyChangedEvent) Is Nothing) Then
				RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
			End If
		End Sub
		
		Private Sub attach_AR_PaymentDetails(ByVal entity As AR_PaymentDetails)
			' This payment signals a pending change before the detail's back reference is pointed
			' at it.
			Me.SendPropertyChanging
			entity.AR_Payments = Me
		End Sub
		
		Private Sub detach_AR_PaymentDetails(ByVal entity As AR_PaymentDetails)
			Me.SendPropertyChanging
			' The detail being removed loses its reference to this payment.
			entity.AR_Payments = Nothing
		End Sub
	End Class
End Namespace
