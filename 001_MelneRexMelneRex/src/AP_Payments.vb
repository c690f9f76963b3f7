' Maps an accounts-payable payment row (check number, dates, amount, vendor, GL posting flags) to
' a LINQ to SQL table and reports every property change through the changing and changed events.
' Each scalar setter runs the same sequence: partial hook, changing event, field store, changed
' event, partial hook. The payment owns a one-to-many set of AP_PaymentDetails, whose attach and
' detach callbacks keep each detail's back-reference pointing here. It also holds a many-to-one
' reference to GL_Ledger, whose setter keeps IdLedger and the ledger's AP_Payments collection in
' step. Once that reference is loaded or assigned, the ledger must be changed through GL_Ledger,
' not IdLedger.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


<Table()>
Public Class AP_Payments
	Implements INotifyPropertyChanging, INotifyPropertyChanged

	''' <summary>
	''' Shared by every instance and reused on each changing event, so setters allocate nothing for
	''' it; the event therefore never names which property is about to change.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

	Private _Id As Long
	Private _CheckNumber As String
	Private _CheckDate As Nullable(Of System.DateTime)
	Private _PostedGL As Nullable(Of Boolean)
	Private _DatePostedGL As Nullable(Of System.DateTime)
	Private _ChangedDate As Nullable(Of System.DateTime)
	Private _IdLedger As Nullable(Of Long)
	Private _AmtToPay As Nullable(Of Decimal)
	Private _CreatedDate As Nullable(Of System.DateTime)
	Private _VendorName As String
	Private _CheckingAccount As String
	Private _CheckVoid As Nullable(Of Boolean)

	''' <summary>
	''' Child rows whose IdAPPayments matches this payment's Id; created in the constructor with
	''' callbacks so that adding or removing a detail updates that detail's own reference.
	''' </summary>
	Private _AP_PaymentDetails As EntitySet(Of AP_PaymentDetails)
	''' <summary>
	''' Lazily holds the ledger this payment posts to; IdLedger is the column value behind it.
	''' </summary>
	Private _GL_Ledger As EntityRef(Of GL_Ledger)
#Region "Extensibility Method Definitions"
	Partial Private Sub OnCreated()
	End Sub

	Partial Private Sub OnId_ValueChanging(value As Long)
	End Sub

	Partial Private Sub OnId_ValueChanged()
	End Sub

	Partial Private Sub OnCheckNumber_ValueChanging(value As String)
	End Sub

	Partial Private Sub OnCheckNumber_ValueChanged()
	End Sub

	Partial Private Sub OnCheckDate_ValueChanging(value As Nullable(Of System.DateTime))
	End Sub

	Partial Private Sub OnCheckDate_ValueChanged()
	End Sub

	Partial Private Sub OnPostedGL_ValueChanging(value As Nullable(Of Boolean))
	End Sub

	Partial Private Sub OnPostedGL_ValueChanged()
	End Sub

	Partial Private Sub OnDatePostedGL_ValueChanging(value As Nullable(Of System.DateTime))
	End Sub

	Partial Private Sub OnDatePostedGL_ValueChanged()
	End Sub

	Partial Private Sub OnChangedDate_ValueChanging(value As Nullable(Of System.DateTime))
	End Sub

	Partial Private Sub OnChangedDate_ValueChanged()
	End Sub

	Partial Private Sub OnIdLedger_ValueChanging(value As Nullable(Of Long))
	End Sub

	Partial Private Sub OnIdLedger_ValueChanged()
	End Sub

	Partial Private Sub OnAmtToPay_ValueChanging(value As Nullable(Of Decimal))
	End Sub

	Partial Private Sub OnAmtToPay_ValueChanged()
	End Sub

	Partial Private Sub OnCreatedDate_ValueChanging(value As Nullable(Of System.DateTime))
	End Sub

	Partial Private Sub OnCreatedDate_ValueChanged()
	End Sub

	Partial Private Sub OnVendorName_ValueChanging(value As String)
	End Sub

	Partial Private Sub OnVendorName_ValueChanged()
	End Sub

	Partial Private Sub OnCheckingAccount_ValueChanging(value As String)
	End Sub

	Partial Private Sub OnCheckingAccount_ValueChanged()
	End Sub

	Partial Private Sub OnCheckVoid_ValueChanging(value As Nullable(Of Boolean))
	End Sub

	Partial Private Sub OnCheckVoid_ValueChanged()
	End Sub

#End Region


	Public Sub New()
		MyBase.New

		' The two delegates run when a detail enters or leaves the set, so the set and each
		' detail's AP_Payments property cannot disagree.
		Me._AP_PaymentDetails = New EntitySet(Of AP_PaymentDetails)(AddressOf Me.attach_AP_PaymentDetails, AddressOf Me.detach_AP_PaymentDetails)
		' A default EntityRef has no loaded or assigned value, which the IdLedger and GL_Ledger
		' setters both test.
		Me._GL_Ledger = CType(Nothing, EntityRef(Of GL_Ledger))
		' Called last so a partial OnCreated implementation sees both association fields already
		' built.
		OnCreated
	End Sub

	''' <summary>
	''' The database generates the identity; AutoSync.OnInsert writes the new value back into this
	''' property after the row is inserted.
	''' </summary>
	<Column(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>
	Public Property Id As Long
		Get
			Return Me._Id
		End Get
		Set
			' No equality check here, so assigning the current value still raises both events and
			' both hooks.
			OnId_ValueChanging(value)
			Me.SendPropertyChanging
			Me._Id = value
			Me.SendPropertyChanged("Id")
			OnId_ValueChanged
		End Set
	End Property

	<Column(Storage:="_CheckNumber", DbType:="NVarChar(20)")>
	Public Property CheckNumber As String
		Get
			Return Me._CheckNumber
		End Get
		Set
			OnCheckNumber_ValueChanging(value)
			Me.SendPropertyChanging
			Me._CheckNumber = value
			Me.SendPropertyChanged("CheckNumber")
			OnCheckNumber_ValueChanged
		End Set
	End Property

	<Column(Storage:="_CheckDate", DbType:="DateTime")>
	Public Property CheckDate As Nullable(Of System.DateTime)
		Get
			Return Me._CheckDate
		End Get
		Set
			OnCheckDate_ValueChanging(value)
			Me.SendPropertyChanging
			Me._CheckDate = value
			Me.SendPropertyChanged("CheckDate")
			OnCheckDate_ValueChanged
		End Set
	End Property

	<Column(Storage:="_PostedGL", DbType:="Bit")>
	Public Property PostedGL As Nullable(Of Boolean)
		Get
			Return Me._PostedGL
		End Get
		Set
			OnPostedGL_ValueChanging(value)
			Me.SendPropertyChanging
			Me._PostedGL = value
			Me.SendPropertyChanged("PostedGL")
			OnPostedGL_ValueChanged
		End Set
	End Property

	<Column(Storage:="_DatePostedGL", DbType:="DateTime")>
	Public Property DatePostedGL As Nullable(Of System.DateTime)
		Get
			Return Me._DatePostedGL
		End Get
		Set
			OnDatePostedGL_ValueChanging(value)
			Me.SendPropertyChanging
			Me._DatePostedGL = value
			Me.SendPropertyChanged("DatePostedGL")
			OnDatePostedGL_ValueChanged
		End Set
	End Property

	<Column(Storage:="_ChangedDate", DbType:="DateTime")>
	Public Property ChangedDate As Nullable(Of System.DateTime)
		Get
			Return Me._ChangedDate
		End Get
		Set
			OnChangedDate_ValueChanging(value)
			Me.SendPropertyChanging
			Me._ChangedDate = value
			Me.SendPropertyChanged("ChangedDate")
			OnChangedDate_ValueChanged
		End Set
	End Property

	<Column(Storage:="_IdLedger", DbType:="BigInt")>
	Public Property IdLedger As Nullable(Of Long)
		Get
			Return Me._IdLedger
		End Get
		Set
			' Blocks a key change that would contradict a loaded ledger. Example: IdLedger is 5
			' with the ledger loaded; setting 7 throws, while setting 5 again passes because
			' Equals is true. When no ledger has been loaded or assigned, any value is accepted.
			If ((Me._IdLedger.Equals(value) = false) AndAlso Me._GL_Ledger.HasLoadedOrAssignedValue) Then
				Throw New ForeignKeyReferenceAlreadyHasValueException()
			End If
			OnIdLedger_ValueChanging(value)
			Me.SendPropertyChanging
			Me._IdLedger = value
			Me.SendPropertyChanged("IdLedger")
			OnIdLedger_ValueChanged
		End Set
	End Property

	''' <summary>
	''' Stored with two decimal places in the database.
	''' </summary>
	<Column(Storage:="_AmtToPay", DbType:="Decimal(18,2)")>
	Public Property AmtToPay As Nullable(Of Decimal)
		Get
			Return Me._AmtToPay
		End Get
		Set
			OnAmtToPay_ValueChanging(value)
			Me.SendPropertyChanging
			Me._AmtToPay = value
			Me.SendPropertyChanged("AmtToPay")
			OnAmtToPay_ValueChanged
		End Set
	End Property

	<Column(Storage:="_CreatedDate", DbType:="DateTime")>
	Public Property CreatedDate As Nullable(Of System.DateTime)
		Get
			Return Me._CreatedDate
		End Get
		Set
			OnCreatedDate_ValueChanging(value)
			Me.SendPropertyChanging
			Me._CreatedDate = value
			Me.SendPropertyChanged("CreatedDate")
			OnCreatedDate_ValueChanged
		End Set
	End Property

	<Column(Storage:="_VendorName", DbType:="NVarChar(100)")>
	Public Property VendorName As String
		Get
			Return Me._VendorName
		End Get
		Set
			OnVendorName_ValueChanging(value)
			Me.SendPropertyChanging
			Me._VendorName = value
			Me.SendPropertyChanged("VendorName")
			OnVendorName_ValueChanged
		End Set
	End Property

	<Column(Storage:="_CheckingAccount", DbType:="NVarChar(100)")>
	Public Property CheckingAccount As String
		Get
			Return Me._CheckingAccount
		End Get
		Set
			OnCheckingAccount_ValueChanging(value)
			Me.SendPropertyChanging
			Me._CheckingAccount = value
			Me.SendPropertyChanged("CheckingAccount")
			OnCheckingAccount_ValueChanged
		End Set
	End Property

	<Column(Storage:="_CheckVoid", DbType:="Bit")>
	Public Property CheckVoid As Nullable(Of Boolean)
		Get
			Return Me._CheckVoid
		End Get
		Set
			OnCheckVoid_ValueChanging(value)
			Me.SendPropertyChanging
			Me._CheckVoid = value
			Me.SendPropertyChanged("CheckVoid")
			OnCheckVoid_ValueChanged
		End Set
	End Property

	<Association(Name:="idAPPayments", Storage:="_AP_PaymentDetails", ThisKey:="Id", OtherKey:="IdAPPayments", DeleteRule:="NO ACTION")>
	Public Property AP_PaymentDetails As EntitySet(Of AP_PaymentDetails)
		Get
			Return Me._AP_PaymentDetails
		End Get
		Set
			' Copies the given items into the existing set instead of replacing the field, so the
			' attach and detach delegates from the constructor stay wired.
			Me._AP_PaymentDetails.Assign(value)
		End Set
	End Property

	<Association(Name:="IdLedger", Storage:="_GL_Ledger", ThisKey:="IdLedger,IdLedger,IdLedger", OtherKey:="Id,Id,Id", IsForeignKey:=true)>
	Public Property GL_Ledger As GL_Ledger
		Get
			Return Me._GL_Ledger.Entity
		End Get
		Set
			Dim previousValue As GL_Ledger = Me._GL_Ledger.Entity
			' Runs when a different ledger is given, or when nothing has been loaded yet, so the
			' first assignment of even the same object still records it.
			If (Not (Object.ReferenceEquals(previousValue, value)) OrElse (Me._GL_Ledger.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				' The reference is cleared before leaving the old ledger's collection. If that
				' removal sets this property back to Nothing, the check above sees Nothing
				' replaced by Nothing on a loaded reference and returns without doing anything.
				If (Not (previousValue) Is Nothing) Then
					Me._GL_Ledger.Entity = Nothing
					previousValue.AP_Payments.Remove(Me)
				End If
				Me._GL_Ledger.Entity = value
				If (Not (value) Is Nothing) Then
					' Joining the new ledger's collection keeps the other side of the association
					' consistent with this reference.
					value.AP_Payments.Add(Me)
					' Writes the field directly, because the IdLedger setter would throw now that
					' the reference holds a value. Only a GL_Ledger change notice is sent, not an
					' IdLedger one.
					Me._IdLedger = value.Id
					Me._IdLedger = value.Id
					Me._IdLedger = value.Id
				Else
					' Removing the ledger also clears the foreign key, leaving the payment with no
					' ledger.
					Me._IdLedger = CType(Nothing, Nullable(Of Long))
					Me._IdLedger = CType(Nothing, Nullable(Of Long))
					Me._IdLedger = CType(Nothing, Nullable(Of Long))
				End If
				Me.SendPropertyChanged("GL_Ledger")
			End If
		End Set
	End Property

	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

	Protected Overridable Sub SendPropertyChanging()
		' Sends the shared args with an empty name for every property.
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub

	Protected Overridable Sub SendPropertyChanged(propertyName As [String])
		' Allocates new args on each call, carrying the name given by the setter.
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub

	''' <summary>
	''' Invoked by the EntitySet when a detail is added; pointing the detail at this payment sets
	''' its side of the relationship.
	''' </summary>
	Private Sub attach_AP_PaymentDetails(entity As AP_PaymentDetails)
		Me.SendPropertyChanging
		entity.AP_Payments = Me
	End Sub

	Private Sub detach_AP_PaymentDetails(entity As AP_PaymentDetails)
		' Invoked on removal from the set; clearing the detail's reference leaves it with no
		' parent payment.
		Me.SendPropertyChanging
		entity.AP_Payments = Nothing
	End Sub

End Class
