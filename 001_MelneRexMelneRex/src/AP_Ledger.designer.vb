
<Global.System.Data.Linq.Mapping.TableAttribute>  _
Public Class AP_Ledger
Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

Private _Id As Long

Private _InvoiceNum As String

Private _EntryDate As System.Nullable(Of Date)

Private _InvoiceDate As System.Nullable(Of Date)

Private _DueDate As System.Nullable(Of Date)

Private _Balance As System.Nullable(Of Decimal)

Private _ItemDescription As String

Private _Paid As System.Nullable(Of Boolean)

Private _PostedToGL As System.Nullable(Of Boolean)

Private _Recurring As System.Nullable(Of Boolean)

Private _IdVendor As System.Nullable(Of Long)

Private _ReferenceNo As String

Private _VendorItemDesc As String

Private _IdLedger As System.Nullable(Of Long)

Private _OrderedBy As String

Private _DatePostedGL As System.Nullable(Of Date)

Private _OriginalAmount As System.Nullable(Of Decimal)

Private _CreatedDate As System.Nullable(Of Date)

Private _ChangedDate As System.Nullable(Of Date)

Private _AP_LedgerDetails As System.Data.Linq.EntitySet(Of AP_LedgerDetails)

Private _GL_Ledger As System.Data.Linq.EntityRef(Of GL_Ledger)

Private _Main_Vendors As System.Data.Linq.EntityRef(Of Main_Vendors)

Public Sub New()
MyBase.New

Me._AP_LedgerDetails = New System.Data.Linq.EntitySet(Of AP_LedgerDetails)(AddressOf Me.attach_AP_LedgerDetails, AddressOf Me.detach_AP_LedgerDetails)
Me._GL_Ledger = New System.Data.Linq.EntityRef(Of GL_Ledger)()
Me._Main_Vendors = New System.Data.Linq.EntityRef(Of Main_Vendors)()
End Sub

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
Public Property Id() As Long
Get
Return Me._Id
End Get
Set
If ((Me._Id = value)  _
			= false) Then
	
	Me.SendPropertyChanging()
	Me._Id = value
	Me.SendPropertyChanged("Id")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceNum", DbType:="NVarChar(20)")>  _
Public Property InvoiceNum() As String
Get
Return Me._InvoiceNum
End Get
Set
If (String.Equals(Me._InvoiceNum, value) = false) Then
	Me.SendPropertyChanging()
	Me._InvoiceNum = value
	Me.SendPropertyChanged("InvoiceNum")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EntryDate", DbType:="DateTime")>  _
Public Property EntryDate() As System.Nullable(Of Date)
Get
Return Me._EntryDate
End Get
Set
If (Me._EntryDate.Equals(value) = false) Then
	Me.SendPropertyChanging()
	Me._EntryDate = value
	Me.SendPropertyChanged("EntryDate")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceDate", DbType:="DateTime")>  _
Public Property InvoiceDate() As System.Nullable(Of Date)
Get
Return Me._InvoiceDate
End Get
Set
If (Me._InvoiceDate.Equals(value) = false) Then
	Me.SendPropertyChanging()
	Me._InvoiceDate = value
	Me.SendPropertyChanged("InvoiceDate")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DueDate", DbType:="DateTime")>  _
Public Property DueDate() As System.Nullable(Of Date)
Get
Return Me._DueDate
End Get
Set
If (Me._DueDate.Equals(value) = false) Then
	Me.SendPropertyChanging()
	Me._DueDate = value
	Me.SendPropertyChanged("DueDate")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Balance", DbType:="Decimal(18,2)")>  _
Public Property Balance() As System.Nullable(Of Decimal)
Get
Return Me._Balance
End Get
Set
If (Me._Balance.Equals(value) = false) Then
	Me.SendPropertyChanging()
	Me._Balance = value
	Me.SendPropertyChanged("Balance")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ItemDescription", DbType:="NVarChar(100)")>  _
Public Property ItemDescription() As String
Get
Return Me._ItemDescription
End Get
Set
If (String.Equals(Me._ItemDescription, value) = false) Then
	Me.SendPropertyChanging()
	Me._ItemDescription = value
	Me.SendPropertyChanged("ItemDescription")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Paid", DbType:="Bit")>  _
Public Property Paid() As System.Nullable(Of Boolean)
Get
Return Me._Paid
End Get
Set
If (Me._Paid.Equals(value) = false) Then
	Me.SendPropertyChanging()
	Me._Paid = value
	Me.SendPropertyChanged("Paid")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostedToGL", DbType:="Bit")>  _
Public Property PostedToGL() As System.Nullable(Of Boolean)
Get
Return Me._PostedToGL
End Get
Set
If (Me._PostedToGL.Equals(value) = false) Then
	Me.SendPropertyChanging()
	Me._PostedToGL = value
	Me.SendPropertyChanged("PostedToGL")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Recurring", DbType:="Bit")>  _
Public Property Recurring() As System.Nullable(Of Boolean)
Get
Return Me._Recurring
End Get
Set
If (Me._Recurring.Equals(value) = false) Then
	Me.SendPropertyChanging()
	Me._Recurring = value
	Me.SendPropertyChanged("Recurring")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdVendor", DbType:="BigInt")>  _
Public Property IdVendor() As System.Nullable(Of Long)
Get
Return Me._IdVendor
End Get
Set
If (Me._IdVendor.Equals(value) = false) Then
	If Me._Main_Vendors.HasLoadedOrAssignedValue Then
		Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
	End If
	Me.SendPropertyChanging()
	Me._IdVendor = value
	Me.SendPropertyChanged("IdVendor")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReferenceNo", DbType:="NVarChar(100)")>  _
Public Property ReferenceNo() As String
Get
Return Me._ReferenceNo
End Get
Set
If (String.Equals(Me._ReferenceNo, value) = false) Then
	Me.SendPropertyChanging()
	Me._ReferenceNo = value
	Me.SendPropertyChanged("ReferenceNo")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorItemDesc", DbType:="NVarChar(100)")>  _
Public Property VendorItemDesc() As String
Get
Return Me._VendorItemDesc
End Get
Set
If (String.Equals(Me._VendorItemDesc, value) = false) Then
	Me.SendPropertyChanging()
	Me._VendorItemDesc = value
	Me.SendPropertyChanged("VendorItemDesc")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdLedger", DbType:="BigInt")>  _
Public Property IdLedger() As System.Nullable(Of Long)
Get
Return Me._IdLedger
End Get
Set
If (Me._IdLedger.Equals(value) = false) Then
	If Me._GL_Ledger.HasLoadedOrAssignedValue Then
		Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
	End If
	Me.SendPropertyChanging()
	Me._IdLedger = value
	Me.SendPropertyChanged("IdLedger")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OrderedBy", DbType:="NVarChar(200)")>  _
Public Property OrderedBy() As String
Get
Return Me._OrderedBy
End Get
Set
If (String.Equals(Me._OrderedBy, value) = false) Then
	Me.SendPropertyChanging()
	Me._OrderedBy = value
	Me.SendPropertyChanged("OrderedBy")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DatePostedGL", DbType:="DateTime")>  _
Public Property DatePostedGL() As System.Nullable(Of Date)
Get
Return Me._DatePostedGL
End Get
Set
If (Me._DatePostedGL.Equals(value) = false) Then
	Me.SendPropertyChanging()
	Me._DatePostedGL = value
	Me.SendPropertyChanged("DatePostedGL")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OriginalAmount", DbType:="Decimal(18,2)")>  _
Public Property OriginalAmount() As System.Nullable(Of Decimal)
Get
Return Me._OriginalAmount
End Get
Set
If (Me._OriginalAmount.Equals(value) = false) Then
	Me.SendPropertyChanging()
	Me._OriginalAmount = value
	Me.SendPropertyChanged("OriginalAmount")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreatedDate", DbType:="DateTime")>  _
Public Property CreatedDate() As System.Nullable(Of Date)
Get
Return Me._CreatedDate
End Get
Set
If (Me._CreatedDate.Equals(value) = false) Then
	Me.SendPropertyChanging()
	Me._CreatedDate = value
	Me.SendPropertyChanged("CreatedDate")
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
	Me.SendPropertyChanging()
	Me._ChangedDate = value
	Me.SendPropertyChanged("ChangedDate")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idAPLedger", Storage:="_AP_LedgerDetails", ThisKey:="Id", OtherKey:="IdAPLedger", DeleteRule:="NO ACTION")>  _
Public Property AP_LedgerDetails() As System.Data.Linq.EntitySet(Of AP_LedgerDetails)
Get
Return Me._AP_LedgerDetails
End Get
Set
Me._AP_LedgerDetails.Assign(value)
End Set
End Property

<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="IdLedger", Storage:="_GL_Ledger", ThisKey:="IdLedger,IdLedger,IdLedger", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
Public Property GL_Ledger() As GL_Ledger
Get
Return Me._GL_Ledger.Entity
End Get
Set
Dim previousValue As GL_Ledger = Me._GL_Ledger.Entity
If ((previousValue Is value)  _
			= false) Then
	Me.SendPropertyChanging()
	If (Not (previousValue) Is Nothing) Then
		Me._GL_Ledger.Entity = Nothing
		previousValue.AP_Ledger.Remove(Me)
	End If
	Me._GL_Ledger.Entity = value
	If (Not (value) Is Nothing) Then
		value.AP_Ledger.Add(Me)
		Me._IdLedger = value.Id
	Else
		Me._IdLedger = CType(Nothing, System.Nullable(Of Long))
	End If
	Me.SendPropertyChanged("GL_Ledger")
End If

End Set
End Property

<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idVendor", Storage:="_Main_Vendors", ThisKey:="IdVendor", OtherKey:="Id", IsForeignKey:=true)>  _
Public Property Main_Vendors() As Main_Vendors
Get
Return Me._Main_Vendors.Entity
End Get
Set
Dim previousValue As Main_Vendors = Me._Main_Vendors.Entity
If ((previousValue Is value)  _
			= false) Then
	Me.SendPropertyChanging()
	If (Not (previousValue) Is Nothing) Then
		Me._Main_Vendors.Entity = Nothing
		previousValue.AP_Ledger.Remove(Me)
	End If
	Me._Main_Vendors.Entity = value
	If (Not (value) Is Nothing) Then
		value.AP_Ledger.Add(Me)
		Me._IdVendor = value.Id
	Else
		Me._IdVendor = CType(Nothing, System.Nullable(Of Long))
	End If
	Me.SendPropertyChanged("Main_Vendors")
End If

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

Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
If ((Me.PropertyChangedEvent Is Nothing)  _
		= false) Then
RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
End If

End Sub

Private Sub attach_AP_LedgerDetails(ByVal entity As AP_LedgerDetails)

Me.SendPropertyChanging
entity.AP_Ledger = Me
End Sub

Private Sub detach_AP_LedgerDetails(ByVal entity As AP_LedgerDetails)

Me.SendPropertyChanging
entity.AP_Ledger = Nothing
End Sub
End Class
