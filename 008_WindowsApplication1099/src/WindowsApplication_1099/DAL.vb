' Defines two LINQ to SQL entity classes whose attributes map each property to a table column, so
' a DataContext can read and write these rows. Every setter follows one pattern: compare with the
' stored value, raise PropertyChanging, store the value, then raise PropertyChanged with the
' property name, so the change tracker and any bound UI see each real edit. AP_Setup also carries
' a foreign key, IdCoa, paired with an EntityRef to GL_ChartOfAccounts, and its association setter
' keeps the key, the reference and that parent's AP_Setup collection in step. AP_SysInfo is a flat
' row of dates, an amount and a vendor name with no associations.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Data.Linq.Mapping
Imports System.Data.Linq

Namespace WindowsApplication_1099
<Table()>
Partial Public Class AP_Setup
	Implements INotifyPropertyChanging, INotifyPropertyChanged

	''' <summary>
	''' One shared instance with an empty property name is reused for every PropertyChanging raise,
	''' so no object is allocated per edit, but listeners cannot tell from it which property is
	''' about to change.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

	''' <summary>
	''' Raised before a field is overwritten; a DataContext tracking this object uses it to capture
	''' the original values before the edit.
	''' </summary>
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

	''' <summary>
	''' The reference starts empty, so HasLoadedOrAssignedValue is False until a parent is loaded or
	''' assigned; the IdCoa setter relies on this. OnCreated runs last, after the field is set.
	''' </summary>
	Public Sub New()
		Me._GL_ChartOfAccounts = CType(Nothing, EntityRef(Of GL_ChartOfAccounts))
		Call Me.OnCreated()
	End Sub


	Private _Id As Long
	''' <summary>
	''' The database generates this identity value, so it is not sent on insert, and
	''' AutoSync.OnInsert copies the generated key back into _Id after the insert.
	''' </summary>
	<Column(Storage:="_Id", DbType:="BigInt NOT NULL IDENTITY", AutoSync:=AutoSync.OnInsert, IsPrimaryKey:=True, IsDbGenerated:=True)> _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set(ByVal value As Long)
			' Events fire only on a real change, so assigning the current value leaves the object
			' unmodified in the change tracker.
			If Me._Id <> value Then
				Call Me.SendPropertyChanging()
				Me._Id = value
				Call Me.SendPropertyChanged("Id")
			End If
		End Set
	End Property


	Private _UseDiscount As System.Nullable(Of Boolean)
	<Column(Storage:="_UseDiscount", DbType:="Bit")> _
	Public Property UseDiscount() As System.Nullable(Of Boolean)
		Get
			Return Me._UseDiscount
		End Get
		Set(ByVal value As System.Nullable(Of Boolean))
			' Nullable Equals treats two Nothing values as equal but Nothing and False as
			' different, so going from Nothing to False counts as a change and raises both events.
			If Me._UseDiscount.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._UseDiscount = value
				Call Me.SendPropertyChanged("UseDiscount")
			End If
		End Set
	End Property


	''' <summary>
	''' The three aging intervals are independent nullable ints; nothing here checks their range or
	''' that they increase.
	''' </summary>
	Private _AgingInterval1 As System.Nullable(Of Integer)
	<Column(Storage:="_AgingInterval1", DbType:="Int")> _
	Public Property AgingInterval1() As System.Nullable(Of Integer)
		Get
			Return Me._AgingInterval1
		End Get
		Set(ByVal value As System.Nullable(Of Integer))
			If Me._AgingInterval1.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._AgingInterval1 = value
				Call Me.SendPropertyChanged("AgingInterval1")
			End If
		End Set
	End Property


	Private _AgingInterval2 As System.Nullable(Of Integer)
	<Column(Storage:="_AgingInterval2", DbType:="Int")> _
	Public Property AgingInterval2() As System.Nullable(Of Integer)
		Get
			Return Me._AgingInterval2
		End Get
		Set(ByVal value As System.Nullable(Of Integer))
			If Me._AgingInterval2.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._AgingInterval2 = value
				Call Me.SendPropertyChanged("AgingInterval2")
			End If
		End Set
	End Property


	Private _AgingInterval3 As System.Nullable(Of Integer)
	<Column(Storage:="_AgingInterval3", DbType:="Int")> _
	Public Property AgingInterval3() As System.Nullable(Of Integer)
		Get
			Return Me._AgingInterval3
		End Get
		Set(ByVal value As System.Nullable(Of Integer))
			If Me._AgingInterval3.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._AgingInterval3 = value
				Call Me.SendPropertyChanged("AgingInterval3")
			End If
		End Set
	End Property


	''' <summary>
	''' Same pattern as the aging intervals, with no check on the values or on their order.
	''' </summary>
	Private _ProjectionInterval1 As System.Nullable(Of Integer)
	<Column(Storage:="_ProjectionInterval1", DbType:="Int")> _
	Public Property ProjectionInterval1() As System.Nullable(Of Integer)
		Get
			Return Me._ProjectionInterval1
		End Get
		Set(ByVal value As System.Nullable(Of Integer))
			If Me._ProjectionInterval1.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._ProjectionInterval1 = value
				Call Me.SendPropertyChanged("ProjectionInterval1")
			End If
		End Set
	End Property


	Private _ProjectionInterval2 As System.Nullable(Of Integer)
	<Column(Storage:="_ProjectionInterval2", DbType:="Int")> _
	Public Property ProjectionInterval2() As System.Nullable(Of Integer)
		Get
			Return Me._ProjectionInterval2
		End Get
		Set(ByVal value As System.Nullable(Of Integer))
			If Me._ProjectionInterval2.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._ProjectionInterval2 = value
				Call Me.SendPropertyChanged("ProjectionInterval2")
			End If
		End Set
	End Property


	Private _ProjectionInterval3 As System.Nullable(Of Integer)
	<Column(Storage:="_ProjectionInterval3", DbType:="Int")> _
	Public Property ProjectionInterval3() As System.Nullable(Of Integer)
		Get
			Return Me._ProjectionInterval3
		End Get
		Set(ByVal value As System.Nullable(Of Integer))
			If Me._ProjectionInterval3.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._ProjectionInterval3 = value
				Call Me.SendPropertyChanged("ProjectionInterval3")
			End If
		End Set
	End Property


	''' <summary>
	''' Like the other Bit columns, this flag has three states: True, False and Nothing for a NULL
	''' column.
	''' </summary>
	Private _RetainDisplayedPeriod As System.Nullable(Of Boolean)
	<Column(Storage:="_RetainDisplayedPeriod", DbType:="Bit")> _
	Public Property RetainDisplayedPeriod() As System.Nullable(Of Boolean)
		Get
			Return Me._RetainDisplayedPeriod
		End Get
		Set(ByVal value As System.Nullable(Of Boolean))
			If Me._RetainDisplayedPeriod.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._RetainDisplayedPeriod = value
				Call Me.SendPropertyChanged("RetainDisplayedPeriod")
			End If
		End Set
	End Property


	Private _AccrualTransaction As System.Nullable(Of Boolean)
	<Column(Storage:="_AccrualTransaction", DbType:="Bit")> _
	Public Property AccrualTransaction() As System.Nullable(Of Boolean)
		Get
			Return Me._AccrualTransaction
		End Get
		Set(ByVal value As System.Nullable(Of Boolean))
			If Me._AccrualTransaction.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._AccrualTransaction = value
				Call Me.SendPropertyChanged("AccrualTransaction")
			End If
		End Set
	End Property


	Private _CashTransaction As System.Nullable(Of Boolean)
	<Column(Storage:="_CashTransaction", DbType:="Bit")> _
	Public Property CashTransaction() As System.Nullable(Of Boolean)
		Get
			Return Me._CashTransaction
		End Get
		Set(ByVal value As System.Nullable(Of Boolean))
			If Me._CashTransaction.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._CashTransaction = value
				Call Me.SendPropertyChanged("CashTransaction")
			End If
		End Set
	End Property


	Private _UseVendorPaymentTerms As System.Nullable(Of Boolean)
	<Column(Storage:="_UseVendorPaymentTerms", DbType:="Bit")> _
	Public Property UseVendorPaymentTerms() As System.Nullable(Of Boolean)
		Get
			Return Me._UseVendorPaymentTerms
		End Get
		Set(ByVal value As System.Nullable(Of Boolean))
			If Me._UseVendorPaymentTerms.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._UseVendorPaymentTerms = value
				Call Me.SendPropertyChanged("UseVendorPaymentTerms")
			End If
		End Set
	End Property


	Private _AllowDuplicateInvoiceNumber As System.Nullable(Of Boolean)
	<Column(Storage:="_AllowDuplicateInvoiceNumber", DbType:="Bit")> _
	Public Property AllowDuplicateInvoiceNumber() As System.Nullable(Of Boolean)
		Get
			Return Me._AllowDuplicateInvoiceNumber
		End Get
		Set(ByVal value As System.Nullable(Of Boolean))
			If Me._AllowDuplicateInvoiceNumber.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._AllowDuplicateInvoiceNumber = value
				Call Me.SendPropertyChanged("AllowDuplicateInvoiceNumber")
			End If
		End Set
	End Property


	Private _UseCurrentDateForInvoiceDate As System.Nullable(Of Boolean)
	<Column(Storage:="_UseCurrentDateForInvoiceDate", DbType:="Bit")> _
	Public Property UseCurrentDateForInvoiceDate() As System.Nullable(Of Boolean)
		Get
			Return Me._UseCurrentDateForInvoiceDate
		End Get
		Set(ByVal value As System.Nullable(Of Boolean))
			If Me._UseCurrentDateForInvoiceDate.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._UseCurrentDateForInvoiceDate = value
				Call Me.SendPropertyChanged("UseCurrentDateForInvoiceDate")
			End If
		End Set
	End Property


	Private _UseCheckContinuationSheet As System.Nullable(Of Boolean)
	<Column(Storage:="_UseCheckContinuationSheet", DbType:="Bit")> _
	Public Property UseCheckContinuationSheet() As System.Nullable(Of Boolean)
		Get
			Return Me._UseCheckContinuationSheet
		End Get
		Set(ByVal value As System.Nullable(Of Boolean))
			If Me._UseCheckContinuationSheet.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._UseCheckContinuationSheet = value
				Call Me.SendPropertyChanged("UseCheckContinuationSheet")
			End If
		End Set
	End Property


	Private _PreviewChecks As System.Nullable(Of Boolean)
	<Column(Storage:="_PreviewChecks", DbType:="Bit")> _
	Public Property PreviewChecks() As System.Nullable(Of Boolean)
		Get
			Return Me._PreviewChecks
		End Get
		Set(ByVal value As System.Nullable(Of Boolean))
			If Me._PreviewChecks.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._PreviewChecks = value
				Call Me.SendPropertyChanged("PreviewChecks")
			End If
		End Set
	End Property


	''' <summary>
	''' Raw foreign key column; it matches GL_ChartOfAccounts.Id through the association below, and
	''' Nothing means no linked account.
	''' </summary>
	Private _IdCoa As System.Nullable(Of Long)
	<Column(Storage:="_IdCoa", DbType:="BigInt")> _
	Public Property IdCoa() As System.Nullable(Of Long)
		Get
			Return Me._IdCoa
		End Get
		Set(ByVal value As System.Nullable(Of Long))
			If Me._IdCoa.Equals(value) = False Then
				' Once the related account has been loaded or assigned, the key cannot be set
				' directly and this throws; change the link through the GL_ChartOfAccounts
				' property, which updates _IdCoa itself.
				If Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException()
				End If
				Call Me.SendPropertyChanging()
				Me._IdCoa = value
				Call Me.SendPropertyChanged("IdCoa")
			End If
		End Set
	End Property


	''' <summary>
	''' Holds the related account; starts empty and is filled either by loading through a
	''' DataContext or by the setter below.
	''' </summary>
	Private _GL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)
	''' <summary>
	''' ThisKey IdCoa is matched to OtherKey Id on GL_ChartOfAccounts, and IsForeignKey marks this
	''' class as the side that holds the key.
	''' </summary>
	<Association(Name:="idCoa", Storage:="_GL_ChartOfAccounts", ThisKey:="IdCoa", OtherKey:="Id", IsForeignKey:=True)> _
	Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
		Get
			' Returns Nothing when no account is linked; under a DataContext, reading Entity can
			' load the related row.
			Return Me._GL_ChartOfAccounts.Entity
		End Get
		Set(ByVal value As GL_ChartOfAccounts)
			Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
			' The setter also runs when nothing has been loaded or assigned yet, so assigning
			' Nothing to an untouched reference still marks it assigned and sets _IdCoa to
			' Nothing.
			If ((Object.Equals(previousValue, value) = False) OrElse (Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue = False)) Then
				Call Me.SendPropertyChanging()
				' The reference is emptied before this row is removed from the old parent's
				' AP_Setup collection, so both sides agree that the old link is gone.
				If (previousValue IsNot Nothing) Then
					Me._GL_ChartOfAccounts.Entity = Nothing
					previousValue.AP_Setup.Remove(Me)
				End If
				Me._GL_ChartOfAccounts.Entity = value
				If (value IsNot Nothing) Then
					' The key field is written directly, not through IdCoa, because the reference
					' now has a value and that setter would throw; for example, a parent with Id 7
					' leaves _IdCoa = 7.
					value.AP_Setup.Add(Me)
					Me._IdCoa = value.Id
				Else
					' Unlinking clears the key, so the column is written as NULL on the next
					' submit.
					Me._IdCoa = Nothing
				End If
				' Only "GL_ChartOfAccounts" is reported; no separate PropertyChanged is raised for
				' IdCoa, even though _IdCoa changed.
				Call Me.SendPropertyChanged("GL_ChartOfAccounts")
			End If
		End Set
	End Property

	''' <summary>
	''' PropertyChangingEvent is the backing field Visual Basic generates for the event; it is
	''' Nothing while no handler is attached. Overridable, so subclasses can change how
	''' notifications are sent.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		If (Not (Me.PropertyChangingEvent) Is Nothing) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub

	''' <summary>
	''' A new args object is built per call so each notification carries the name of the changed
	''' property.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub

End Class


<Table()>
Partial Public Class AP_SysInfo
	Implements INotifyPropertyChanging, INotifyPropertyChanged

	''' <summary>
	''' AP_SysInfo uses the same notification scheme as AP_Setup, with its own shared empty-name
	''' args.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

	''' <summary>
	''' This class has no association fields to set up, so the constructor only calls OnCreated.
	''' </summary>
	Public Sub New()
		Call Me.OnCreated()
	End Sub


	Private _Id As Long
	''' <summary>
	''' Same identity mapping as AP_Setup.Id: generated by the database and copied back after
	''' insert.
	''' </summary>
	<Column(Storage:="_Id", DbType:="BigInt NOT NULL IDENTITY", AutoSync:=AutoSync.OnInsert, IsPrimaryKey:=True, IsDbGenerated:=True)> _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set(ByVal value As Long)
			If Me._Id <> value Then
				Call Me.SendPropertyChanging()
				Me._Id = value
				Call Me.SendPropertyChanged("Id")
			End If
		End Set
	End Property


	''' <summary>
	''' StartDate and EndDate are set independently; no code here requires EndDate to fall after
	''' StartDate.
	''' </summary>
	Private _StartDate As System.Nullable(Of Date)
	<Column(Storage:="_StartDate", DbType:="DateTime")> _
	Public Property StartDate() As System.Nullable(Of Date)
		Get
			Return Me._StartDate
		End Get
		Set(ByVal value As System.Nullable(Of Date))
			If Me._StartDate.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._StartDate = value
				Call Me.SendPropertyChanged("StartDate")
			End If
		End Set
	End Property


	Private _EndDate As System.Nullable(Of Date)
	<Column(Storage:="_EndDate", DbType:="DateTime")> _
	Public Property EndDate() As System.Nullable(Of Date)
		Get
			Return Me._EndDate
		End Get
		Set(ByVal value As System.Nullable(Of Date))
			If Me._EndDate.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._EndDate = value
				Call Me.SendPropertyChanged("EndDate")
			End If
		End Set
	End Property


	''' <summary>
	''' The Decimal(18,2) column holds two decimal places, so a value such as 12.345 assigned here
	''' is not stored in the database at full precision.
	''' </summary>
	Private _LastAmountPaid As System.Nullable(Of Decimal)
	<Column(Storage:="_LastAmountPaid", DbType:="Decimal(18,2)")> _
	Public Property LastAmountPaid() As System.Nullable(Of Decimal)
		Get
			Return Me._LastAmountPaid
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Me._LastAmountPaid.Equals(value) = False Then
				Call Me.SendPropertyChanging()
				Me._LastAmountPaid = value
				Call Me.SendPropertyChanged("LastAmountPaid")
			End If
		End Set
	End Property


	Private _VendorName As String
	''' <summary>
	''' NVarChar(200) limits the column to 200 characters; the setter itself does not check the
	''' length.
	''' </summary>
	<Column(Storage:="_VendorName", DbType:="NVarChar(200)")> _
	Public Property VendorName() As String
		Get
			Return Me._VendorName
		End Get
		Set(ByVal value As String)
			' The shared String.Equals accepts Nothing on either side; Nothing and an empty string
			' compare as different, so switching between them raises both events.
			If (String.Equals(Me._VendorName, value) = False) Then
				Call Me.SendPropertyChanging()
				Me._VendorName = value
				Call Me.SendPropertyChanged("VendorName")
			End If
		End Set
	End Property

	''' <summary>
	''' Same raising logic as AP_Setup.SendPropertyChanging, using this class's own shared args.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		If (Not (Me.PropertyChangingEvent) Is Nothing) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub

	''' <summary>
	''' Same as in AP_Setup: raises PropertyChanged with the given name only when a handler is
	''' attached.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub

End Class



End Namespace
