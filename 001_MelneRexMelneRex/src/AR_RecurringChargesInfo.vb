' Maps one row of a recurring-charge header to an object tracked by LINQ to SQL, with the table
' name taken from the class name. Its scalar columns, its link to one `AR_Customers` row and its
' set of `AR_RecurringChargesDetails` rows are exposed as properties. Each scalar setter follows
' the same pattern: it returns early when the value is unchanged. Otherwise it raises
' `PropertyChanging`, writes the backing field, then raises `PropertyChanged` with the property
' name, which is what lets a `DataContext` notice modified rows. The customer reference and
' `CustomerID` are kept consistent by the association setter. The detail set's attach and detach
' callbacks keep each detail's back-reference pointing at this header.
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class AR_RecurringChargesInfo
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	''' <summary>
	''' One instance is shared by every object of this class and passed on every `PropertyChanging`
	''' event. The empty property name tells listeners only that something on the object is about to
	''' change, not which property.
	''' </summary>
	Private Shared emptyChangingEventArgs As  _
		System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	''' <summary>
	''' The key is generated by the database. A new object holds 0 until an insert completes and
	''' `AutoSync.OnInsert` copies the generated value back.
	''' </summary>
	Private _Id As Long
	
	''' <summary>
	''' This is the raw foreign key behind `AR_Customers`. Once that reference is loaded or
	''' assigned, the key can only change through the association setter.
	''' </summary>
	Private _CustomerID As System.Nullable(Of Long)
	
	Private _PONumber As String
	
	Private _TotalAmount As System.Nullable(Of Decimal)
	
	Private _ShipToID As System.Nullable(Of Long)
	
	Private _TermsInfo As String
	
	Private _SalesTaxStatus As System.Nullable(Of Short)
	
	Private _TaxCodeID As System.Nullable(Of Long)
	
	''' <summary>
	''' `Single` is paired with the SQL `Real` type, so the stored rate is a binary floating-point
	''' approximation rather than an exact decimal.
	''' </summary>
	Private _TaxRate As System.Nullable(Of Single)
	
	Private _FreightAmount As System.Nullable(Of Decimal)
	
	Private _TaxSalesAmount As System.Nullable(Of Decimal)
	
	Private _LastPostedDate As System.Nullable(Of Date)
	
	Private _RecurringDescription As String
	
	Private _ShippedViaID As System.Nullable(Of Long)
	
	Private _SalesPersonID As System.Nullable(Of Long)
	
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangedDate As System.Nullable(Of Date)
	
	Private _ShipperName As String
	
	Private _ShipToName As String
	
	Private _ShipToAddress1 As String
	
	Private _ShipToAddress2 As String
	
	Private _ShipToCity As String
	
	Private _ShipToState As String
	
	Private _ShipToZip As String
	
	''' <summary>
	''' This holds the lazily loaded or assigned customer object. `HasLoadedOrAssignedValue` on it
	''' decides whether `CustomerID` may still be set directly.
	''' </summary>
	Private _AR_Customers As System.Data.Linq.EntityRef(Of AR_Customers)
	
	''' <summary>
	''' This is the one-to-many collection of detail rows. Its membership changes are reported
	''' through the two callbacks wired in the constructor.
	''' </summary>
	Private _AR_RecurringChargesDetails As System.Data.Linq.EntitySet(Of AR_RecurringChargesDetails)
	
	''' <summary>
	''' The reference starts as a default `EntityRef` holding no customer. The detail set is created
	''' with callbacks so that adding or removing a detail updates that detail's side of the link.
	''' </summary>
	Public Sub New()
		Me._AR_Customers = Nothing
		' Passing `attach_` and `detach_` here is what makes `AR_RecurringChargesDetails.Add` and
		' `Remove` set or clear each detail's `AR_RecurringChargesInfo` property.
		Me._AR_RecurringChargesDetails = New EntitySet(Of AR_RecurringChargesDetails)(AddressOf Me.attach_AR_RecurringChargesDetails, AddressOf Me.detach_AR_RecurringChargesDetails)
	End Sub
	
	''' <summary>
	''' `IsDbGenerated` keeps the value out of inserts, and `AutoSync.OnInsert` reads it back after
	''' the insert. Setting `Id` by hand on a new object does not choose the stored key.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set(value As Long)
			' `Long` compares by value, so assigning the current value raises no events and leaves
			' the object unmodified.
			If ((Me._Id = value)  _
						= false) Then
				' The changing notice is raised before the field is written so a listener can
				' still read the old value. Reversing the order would hand it the new one.
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerID", DbType:="BigInt")>  _
	Public Property CustomerID() As System.Nullable(Of Long)
		Get
			Return Me._CustomerID
		End Get
		Set(value As Nullable(Of Long))
			' `Nullable.Equals` treats two empty values as equal and an empty value as different
			' from any number. Going from Nothing to 0 therefore counts as a change.
			If (Me._CustomerID.Equals(value) = false) Then
				' Once the customer object is present, a direct key change would leave the
				' reference and the key disagreeing. The setter throws instead, so callers must
				' assign `AR_Customers`.
				If Me._AR_Customers.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._CustomerID = value
				Me.SendPropertyChanged("CustomerID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PONumber", DbType:="NVarChar(20)")>  _
	Public Property PONumber() As String
		Get
			Return Me._PONumber
		End Get
		Set(value As String)
			' The shared `String.Equals` accepts Nothing on either side without throwing. The
			' comparison is ordinal and case-sensitive, so changing only the letter case counts as
			' a change.
			If (String.Equals(Me._PONumber, value) = false) Then
				Me.SendPropertyChanging
				Me._PONumber = value
				Me.SendPropertyChanged("PONumber")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TotalAmount", DbType:="Decimal(18,2)")>  _
	Public Property TotalAmount() As System.Nullable(Of Decimal)
		Get
			Return Me._TotalAmount
		End Get
		Set(value As Nullable(Of Decimal))
			' `Decimal` equality compares numeric value, not scale. Replacing 10.5 with 10.50
			' raises no events, and the scale already held in the field is kept.
			If (Me._TotalAmount.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._TotalAmount = value
				Me.SendPropertyChanged("TotalAmount")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToID", DbType:="BigInt")>  _
	Public Property ShipToID() As System.Nullable(Of Long)
		Get
			Return Me._ShipToID
		End Get
		Set(value As Nullable(Of Long))
			If (Me._ShipToID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ShipToID = value
				Me.SendPropertyChanged("ShipToID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TermsInfo", DbType:="NVarChar(20)")>  _
	Public Property TermsInfo() As String
		Get
			Return Me._TermsInfo
		End Get
		Set(value As String)
			If (String.Equals(Me._TermsInfo, value) = false) Then
				Me.SendPropertyChanging
				Me._TermsInfo = value
				Me.SendPropertyChanged("TermsInfo")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesTaxStatus", DbType:="SmallInt")>  _
	Public Property SalesTaxStatus() As System.Nullable(Of Short)
		Get
			Return Me._SalesTaxStatus
		End Get
		Set(value As Nullable(Of Short))
			If (Me._SalesTaxStatus.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._SalesTaxStatus = value
				Me.SendPropertyChanged("SalesTaxStatus")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxCodeID", DbType:="BigInt")>  _
	Public Property TaxCodeID() As System.Nullable(Of Long)
		Get
			Return Me._TaxCodeID
		End Get
		Set(value As Nullable(Of Long))
			If (Me._TaxCodeID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._TaxCodeID = value
				Me.SendPropertyChanged("TaxCodeID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxRate", DbType:="Real")>  _
	Public Property TaxRate() As System.Nullable(Of Single)
		Get
			Return Me._TaxRate
		End Get
		Set(value As Nullable(Of Single))
			' `Single.Equals` treats NaN as equal to NaN, so reassigning NaN is not reported as a
			' change, unlike a comparison with `=`.
			If (Me._TaxRate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._TaxRate = value
				Me.SendPropertyChanged("TaxRate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FreightAmount", DbType:="Decimal(18,2)")>  _
	Public Property FreightAmount() As System.Nullable(Of Decimal)
		Get
			Return Me._FreightAmount
		End Get
		Set(value As Nullable(Of Decimal))
			If (Me._FreightAmount.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._FreightAmount = value
				Me.SendPropertyChanged("FreightAmount")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxSalesAmount", DbType:="Decimal(18,2)")>  _
	Public Property TaxSalesAmount() As System.Nullable(Of Decimal)
		Get
			Return Me._TaxSalesAmount
		End Get
		Set(value As Nullable(Of Decimal))
			If (Me._TaxSalesAmount.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._TaxSalesAmount = value
				Me.SendPropertyChanged("TaxSalesAmount")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastPostedDate", DbType:="DateTime")>  _
	Public Property LastPostedDate() As System.Nullable(Of Date)
		Get
			Return Me._LastPostedDate
		End Get
		Set(value As Nullable(Of DateTime))
			' `Date` equality compares ticks only. Two values with the same ticks but different
			' `Kind` are treated as unchanged, and the old `Kind` is kept.
			If (Me._LastPostedDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._LastPostedDate = value
				Me.SendPropertyChanged("LastPostedDate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecurringDescription", DbType:="NVarChar(50)")>  _
	Public Property RecurringDescription() As String
		Get
			Return Me._RecurringDescription
		End Get
		Set(value As String)
			If (String.Equals(Me._RecurringDescription, value) = false) Then
				Me.SendPropertyChanging
				Me._RecurringDescription = value
				Me.SendPropertyChanged("RecurringDescription")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShippedViaID", DbType:="BigInt")>  _
	Public Property ShippedViaID() As System.Nullable(Of Long)
		Get
			Return Me._ShippedViaID
		End Get
		Set(value As Nullable(Of Long))
			If (Me._ShippedViaID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ShippedViaID = value
				Me.SendPropertyChanged("ShippedViaID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesPersonID", DbType:="BigInt")>  _
	Public Property SalesPersonID() As System.Nullable(Of Long)
		Get
			Return Me._SalesPersonID
		End Get
		Set(value As Nullable(Of Long))
			If (Me._SalesPersonID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._SalesPersonID = value
				Me.SendPropertyChanged("SalesPersonID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As System.Nullable(Of Date)
		Get
			Return Me._CreateDate
		End Get
		Set(value As Nullable(Of DateTime))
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
		Set(value As Nullable(Of DateTime))
			If (Me._ChangedDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ChangedDate = value
				Me.SendPropertyChanged("ChangedDate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipperName", DbType:="NVarChar(50)")>  _
	Public Property ShipperName() As String
		Get
			Return Me._ShipperName
		End Get
		Set(value As String)
			If (String.Equals(Me._ShipperName, value) = false) Then
				Me.SendPropertyChanging
				Me._ShipperName = value
				Me.SendPropertyChanged("ShipperName")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToName", DbType:="NVarChar(50)")>  _
	Public Property ShipToName() As String
		Get
			Return Me._ShipToName
		End Get
		Set(value As String)
			If (String.Equals(Me._ShipToName, value) = false) Then
				Me.SendPropertyChanging
				Me._ShipToName = value
				Me.SendPropertyChanged("ShipToName")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToAddress1", DbType:="NVarChar(50)")>  _
	Public Property ShipToAddress1() As String
		Get
			Return Me._ShipToAddress1
		End Get
		Set(value As String)
			If (String.Equals(Me._ShipToAddress1, value) = false) Then
				Me.SendPropertyChanging
				Me._ShipToAddress1 = value
				Me.SendPropertyChanged("ShipToAddress1")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToAddress2", DbType:="NVarChar(50)")>  _
	Public Property ShipToAddress2() As String
		Get
			Return Me._ShipToAddress2
		End Get
		Set(value As String)
			If (String.Equals(Me._ShipToAddress2, value) = false) Then
				Me.SendPropertyChanging
				Me._ShipToAddress2 = value
				Me.SendPropertyChanged("ShipToAddress2")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToCity", DbType:="NVarChar(50)")>  _
	Public Property ShipToCity() As String
		Get
			Return Me._ShipToCity
		End Get
		Set(value As String)
			If (String.Equals(Me._ShipToCity, value) = false) Then
				Me.SendPropertyChanging
				Me._ShipToCity = value
				Me.SendPropertyChanged("ShipToCity")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The setter does not check length. A string longer than the declared two characters is
	''' accepted and tracked here like any other value.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToState", DbType:="NVarChar(2)")>  _
	Public Property ShipToState() As String
		Get
			Return Me._ShipToState
		End Get
		Set(value As String)
			If (String.Equals(Me._ShipToState, value) = false) Then
				Me.SendPropertyChanging
				Me._ShipToState = value
				Me.SendPropertyChanged("ShipToState")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShipToZip", DbType:="NVarChar(15)")>  _
	Public Property ShipToZip() As String
		Get
			Return Me._ShipToZip
		End Get
		Set(value As String)
			If (String.Equals(Me._ShipToZip, value) = false) Then
				Me.SendPropertyChanging
				Me._ShipToZip = value
				Me.SendPropertyChanged("ShipToZip")
			End If
		End Set
	End Property
	
	''' <summary>
	''' This marks the reference side of the customer relationship. `CustomerID` is the local column
	''' matched against the customer's `Id`.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CustomerID", Storage:="_AR_Customers", ThisKey:="CustomerID,CustomerID,CustomerID,CustomerID,CustomerID", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property AR_Customers() As AR_Customers
		Get
			Return Me._AR_Customers.Entity
		End Get
		Set(value As AR_Customers)
			' The old customer is captured first because it must be detached after the reference
			' is cleared.
			Dim previousValue As AR_Customers = Me._AR_Customers.Entity
			' The block also runs when the reference was never loaded or assigned, so the first
			' assignment of Nothing still marks it assigned and clears the key.
			If ((Object.Equals(previousValue, value)  _
						= false)  _
						OrElse (Me._AR_Customers.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				' The reference is cleared before removing this object from the old customer's
				' collection. If that removal calls back into this setter with Nothing, the check
				' above finds nothing changed and stops.
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._AR_Customers.Entity = Nothing
					previousValue.AR_RecurringChargesInfo.Remove(Me)
				End If
				Me._AR_Customers.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					' Adding to the new customer's collection keeps both sides consistent. The key
					' is then copied straight into the field, because the `CustomerID` setter
					' would throw now that a reference is assigned. Assigning a customer whose
					' `Id` is 42 leaves `CustomerID` at 42.
					value.AR_RecurringChargesInfo.Add(Me)
					Me._CustomerID = value.Id
				Else
					' Removing the customer also empties the key, so saving writes NULL to the
					' column.
					Me._CustomerID = Nothing
				End If
				Me.SendPropertyChanged("AR_Customers")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="InfoID", Storage:="_AR_RecurringChargesDetails", ThisKey:="Id", OtherKey:="RecurringChargesID", DeleteRule:="NO ACTION")>  _
	Public Property AR_RecurringChargesDetails() As System.Data.Linq.EntitySet(Of AR_RecurringChargesDetails)
		Get
			Return Me._AR_RecurringChargesDetails
		End Get
		Set(value As EntitySet(Of AR_RecurringChargesDetails))
			' `Assign` replaces the current members with those of the given set instead of
			' swapping the instance. The attach and detach callbacks therefore run for the entries
			' involved, and references held elsewhere to the old set stay valid.
			Me._AR_RecurringChargesDetails.Assign(value)
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' This is `Overridable` so a subclass can add work before every change. The shared empty-name
	''' arguments are reused on every call instead of being allocated each time.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	''' <summary>
	''' Unlike the changing event, this one names the property, so bindings can refresh just that
	''' value.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub
	
	''' <summary>
	''' This runs when a detail joins the set. Setting the detail's reference makes it point at this
	''' header, and the changing notice first marks this header as affected.
	''' </summary>
	Private Sub attach_AR_RecurringChargesDetails(ByVal entity As AR_RecurringChargesDetails)
		Me.SendPropertyChanging
		entity.AR_RecurringChargesInfo = Me
	End Sub
	
	''' <summary>
	''' This mirrors attach. Clearing the detail's reference leaves it without a header, so the two
	''' sides do not disagree after removal.
	''' </summary>
	Private Sub detach_AR_RecurringChargesDetails(ByVal entity As AR_RecurringChargesDetails)
		Me.SendPropertyChanging
		entity.AR_RecurringChargesInfo = Nothing
	End Sub
End Class
