' Maps one row of the AP_Ledger table to an object for LINQ to SQL, with one property per column
' and one for each related row. Every column setter follows the same steps: compare with the
' stored value, raise PropertyChanging, store the value, then raise PropertyChanged, so a
' DataContext that tracks this object sees each real edit. The vendor and general-ledger links are
' held twice, as a nullable scalar key (IdVendor, IdLedger) and as an EntityRef. The reference
' setters keep both in step and add or remove this row from the parent's AP_Ledger collection. The
' scalar key setters refuse to change once the reference has been loaded or assigned. Detail rows
' live in an EntitySet whose attach and detach callbacks set each detail's back-reference to this
' ledger.
Imports System.Data.Linq.Mapping
Imports System.Data.Linq
Imports System.ComponentModel

Namespace WindowsApplication_1099
    ''' <summary>
    ''' The attribute gives no Name, so LINQ to SQL takes the table name from the class name.
    ''' </summary>
    <System.Data.Linq.Mapping.TableAttribute()> _
    Public Class AP_Ledger
        Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' One shared instance is reused for every PropertyChanging event, so no allocation is made
        ''' per change. Its empty property name means listeners are not told which property is about
        ''' to change.
        ''' </summary>
        Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

        ''' <summary>
        ''' Backing field for the identity primary key. The DataContext writes it directly through
        ''' the Storage mapping, not through the setter.
        ''' </summary>
        Private _Id As Long

        Private _InvoiceNum As String

        ''' <summary>
        ''' Nullable fields such as this one hold Nothing when the column is SQL NULL.
        ''' </summary>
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

        ''' <summary>
        ''' Child detail rows whose IdAPLedger equals this row's Id. The constructor creates this
        ''' set with the attach and detach callbacks.
        ''' </summary>
        Private _AP_LedgerDetails As EntitySet(Of AP_LedgerDetails)

        ''' <summary>
        ''' Holds the parent general-ledger row. Its HasLoadedOrAssignedValue flag decides whether
        ''' IdLedger may still be set directly.
        ''' </summary>
        Private _GL_Ledger As EntityRef(Of GL_Ledger)

        Private _Main_Vendors As EntityRef(Of Main_Vendors)

        Public Sub New()
            MyBase.New()
            ' The callbacks run when a detail is added to or removed from the set, so the detail's
            ' own AP_Ledger reference follows set membership.
            Me._AP_LedgerDetails = New EntitySet(Of AP_LedgerDetails)(AddressOf Me.attach_AP_LedgerDetails, AddressOf Me.detach_AP_LedgerDetails)
            Me._GL_Ledger = New EntityRef(Of GL_Ledger)()
            Me._Main_Vendors = New EntityRef(Of Main_Vendors)()
        End Sub

        ''' <summary>
        ''' IsDbGenerated keeps Id out of the INSERT, and AutoSync.OnInsert reads the generated
        ''' identity back into _Id after the insert.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property Id() As Long
            Get
                Return Me._Id
            End Get
            Set(value As Long)
                ' Notifications are raised only for a real change, so assigning the same Id again
                ' does not mark the row as modified.
                If ((Me._Id = value) _
                            = False) Then
                    ' PropertyChanging has to fire before the field changes, because LINQ to SQL
                    ' uses it to snapshot the original values it compares against at submit.
                    Me.SendPropertyChanging()
                    Me._Id = value
                    Me.SendPropertyChanged("Id")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceNum", DbType:="NVarChar(20)")> _
        Public Property InvoiceNum() As String
            Get
                Return Me._InvoiceNum
            End Get
            Set(value As String)
                ' The shared String.Equals accepts Nothing on either side. Nothing and an empty
                ' string count as different, so replacing Nothing with "" still raises both
                ' events.
                If (String.Equals(Me._InvoiceNum, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._InvoiceNum = value
                    Me.SendPropertyChanged("InvoiceNum")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EntryDate", DbType:="DateTime")> _
        Public Property EntryDate() As System.Nullable(Of Date)
            Get
                Return Me._EntryDate
            End Get
            Set(value As System.Nullable(Of Date))
                ' Nullable Equals treats two Nothing values as equal and Nothing against a date as
                ' unequal, so clearing a set date raises both events.
                If (Me._EntryDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._EntryDate = value
                    Me.SendPropertyChanged("EntryDate")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceDate", DbType:="DateTime")> _
        Public Property InvoiceDate() As System.Nullable(Of Date)
            Get
                Return Me._InvoiceDate
            End Get
            Set(value As System.Nullable(Of Date))
                If (Me._InvoiceDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._InvoiceDate = value
                    Me.SendPropertyChanged("InvoiceDate")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DueDate", DbType:="DateTime")> _
        Public Property DueDate() As System.Nullable(Of Date)
            Get
                Return Me._DueDate
            End Get
            Set(value As System.Nullable(Of Date))
                If (Me._DueDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._DueDate = value
                    Me.SendPropertyChanged("DueDate")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Balance", DbType:="Decimal(18,2)")> _
        Public Property Balance() As System.Nullable(Of Decimal)
            Get
                Return Me._Balance
            End Get
            Set(value As System.Nullable(Of Decimal))
                ' Decimal equality compares numeric value, not scale. Setting 1.00 when 1.0 is
                ' stored therefore raises no events and leaves the row unmodified.
                If (Me._Balance.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Balance = value
                    Me.SendPropertyChanged("Balance")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ItemDescription", DbType:="NVarChar(100)")> _
        Public Property ItemDescription() As String
            Get
                Return Me._ItemDescription
            End Get
            Set(value As String)
                If (String.Equals(Me._ItemDescription, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._ItemDescription = value
                    Me.SendPropertyChanged("ItemDescription")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Boolean gives three states, True, False and Nothing (SQL NULL), and all three
        ''' are distinct to the Equals check.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Paid", DbType:="Bit")> _
        Public Property Paid() As System.Nullable(Of Boolean)
            Get
                Return Me._Paid
            End Get
            Set(value As System.Nullable(Of Boolean))
                If (Me._Paid.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Paid = value
                    Me.SendPropertyChanged("Paid")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostedToGL", DbType:="Bit")> _
        Public Property PostedToGL() As System.Nullable(Of Boolean)
            Get
                Return Me._PostedToGL
            End Get
            Set(value As System.Nullable(Of Boolean))
                If (Me._PostedToGL.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._PostedToGL = value
                    Me.SendPropertyChanged("PostedToGL")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Recurring", DbType:="Bit")> _
        Public Property Recurring() As System.Nullable(Of Boolean)
            Get
                Return Me._Recurring
            End Get
            Set(value As System.Nullable(Of Boolean))
                If (Me._Recurring.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Recurring = value
                    Me.SendPropertyChanged("Recurring")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdVendor", DbType:="BigInt")> _
        Public Property IdVendor() As System.Nullable(Of Long)
            Get
                Return Me._IdVendor
            End Get
            Set(value As System.Nullable(Of Long))
                If (Me._IdVendor.Equals(value) = False) Then
                    ' Once the Main_Vendors reference has been read or assigned, the key can only
                    ' change through that property. For example, reading Main_Vendors and then
                    ' setting IdVendor to a different value throws
                    ' ForeignKeyReferenceAlreadyHasValueException before any event is raised.
                    If Me._Main_Vendors.HasLoadedOrAssignedValue Then
                        Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging()
                    Me._IdVendor = value
                    Me.SendPropertyChanged("IdVendor")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReferenceNo", DbType:="NVarChar(100)")> _
        Public Property ReferenceNo() As String
            Get
                Return Me._ReferenceNo
            End Get
            Set(value As String)
                If (String.Equals(Me._ReferenceNo, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._ReferenceNo = value
                    Me.SendPropertyChanged("ReferenceNo")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VendorItemDesc", DbType:="NVarChar(100)")> _
        Public Property VendorItemDesc() As String
            Get
                Return Me._VendorItemDesc
            End Get
            Set(value As String)
                If (String.Equals(Me._VendorItemDesc, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._VendorItemDesc = value
                    Me.SendPropertyChanged("VendorItemDesc")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdLedger", DbType:="BigInt")> _
        Public Property IdLedger() As System.Nullable(Of Long)
            Get
                Return Me._IdLedger
            End Get
            Set(value As System.Nullable(Of Long))
                If (Me._IdLedger.Equals(value) = False) Then
                    ' Applies the same rule to the general-ledger reference: once _GL_Ledger is
                    ' loaded or assigned, a direct change to IdLedger throws.
                    If (Me._GL_Ledger.HasLoadedOrAssignedValue OrElse Me._GL_Ledger.HasLoadedOrAssignedValue OrElse Me._GL_Ledger.HasLoadedOrAssignedValue) Then
                        Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging()
                    Me._IdLedger = value
                    Me.SendPropertyChanged("IdLedger")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OrderedBy", DbType:="NVarChar(200)")> _
        Public Property OrderedBy() As String
            Get
                Return Me._OrderedBy
            End Get
            Set(value As String)
                If (String.Equals(Me._OrderedBy, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._OrderedBy = value
                    Me.SendPropertyChanged("OrderedBy")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DatePostedGL", DbType:="DateTime")> _
        Public Property DatePostedGL() As System.Nullable(Of Date)
            Get
                Return Me._DatePostedGL
            End Get
            Set(value As System.Nullable(Of Date))
                If (Me._DatePostedGL.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._DatePostedGL = value
                    Me.SendPropertyChanged("DatePostedGL")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OriginalAmount", DbType:="Decimal(18,2)")> _
        Public Property OriginalAmount() As System.Nullable(Of Decimal)
            Get
                Return Me._OriginalAmount
            End Get
            Set(value As System.Nullable(Of Decimal))
                If (Me._OriginalAmount.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._OriginalAmount = value
                    Me.SendPropertyChanged("OriginalAmount")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreatedDate", DbType:="DateTime")> _
        Public Property CreatedDate() As System.Nullable(Of Date)
            Get
                Return Me._CreatedDate
            End Get
            Set(value As System.Nullable(Of Date))
                If (Me._CreatedDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._CreatedDate = value
                    Me.SendPropertyChanged("CreatedDate")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")> _
        Public Property ChangedDate() As System.Nullable(Of Date)
            Get
                Return Me._ChangedDate
            End Get
            Set(value As System.Nullable(Of Date))
                If (Me._ChangedDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._ChangedDate = value
                    Me.SendPropertyChanged("ChangedDate")
                End If
            End Set
        End Property

        ''' <summary>
        ''' One-to-many link from this row's Id to the details' IdAPLedger column.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idAPLedger", Storage:="_AP_LedgerDetails", ThisKey:="Id", OtherKey:="IdAPLedger", DeleteRule:="NO ACTION")> _
        Public Property AP_LedgerDetails() As EntitySet(Of AP_LedgerDetails)
            Get
                Return Me._AP_LedgerDetails
            End Get
            Set(value As EntitySet(Of AP_LedgerDetails))
                ' Assign replaces the contents of the existing set rather than the set object, so
                ' the set built in the constructor, with its callbacks, stays in place.
                Me._AP_LedgerDetails.Assign(value)
            End Set
        End Property

        ''' <summary>
        ''' Foreign-key link from IdLedger to the GL_Ledger row's Id. Reading GL_Ledger returns the
        ''' EntityRef's entity.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="IdLedger", Storage:="_GL_Ledger", ThisKey:="IdLedger,IdLedger,IdLedger", OtherKey:="Id,Id,Id", IsForeignKey:=True)> _
        Public Property GL_Ledger() As GL_Ledger
            Get
                Return Me._GL_Ledger.Entity
            End Get
            Set(value As GL_Ledger)
                Dim previousValue As GL_Ledger = Me._GL_Ledger.Entity
                ' The second condition lets the body run even when the values match but the
                ' reference was never loaded. For example, on a new object, assigning Nothing
                ' gives previousValue = Nothing and Equals = True, yet HasLoadedOrAssignedValue =
                ' False, so the reference is marked assigned and _IdLedger is cleared.
                If ((Object.Equals(previousValue, value) = False) _
                            OrElse (Me._GL_Ledger.HasLoadedOrAssignedValue = False)) Then
                    Me.SendPropertyChanging()
                    ' The entity is cleared before the row is removed from the old parent's
                    ' collection. If that removal calls back into this setter, it then finds no
                    ' previous value to undo.
                    If (Not (previousValue) Is Nothing) Then
                        Me._GL_Ledger.Entity = Nothing
                        previousValue.AP_Ledger.Remove(Me)
                    End If
                    Me._GL_Ledger.Entity = value
                    If (Not (value) Is Nothing) Then
                        ' The key is written to the field, not the IdLedger property, because the
                        ' reference is already assigned at this point and the property setter
                        ' would throw. For example, a GL_Ledger with Id 42 leaves _IdLedger = 42.
                        value.AP_Ledger.Add(Me)
                        Me._IdLedger = value.Id
                        Me._IdLedger = value.Id
                        Me._IdLedger = value.Id
                    Else
                        ' A new empty Nullable is Nothing, so removing the parent leaves a NULL
                        ' key.
                        Me._IdLedger = New System.Nullable(Of Long)()
                        Me._IdLedger = New System.Nullable(Of Long)()
                        Me._IdLedger = New System.Nullable(Of Long)()
                    End If
                    ' Only a GL_Ledger change notice is sent. No PropertyChanged is raised for
                    ' IdLedger, although its value changed.
                    Me.SendPropertyChanged("GL_Ledger")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idVendor", Storage:="_Main_Vendors", ThisKey:="IdVendor", OtherKey:="Id", IsForeignKey:=True)> _
        Public Property Main_Vendors() As Main_Vendors
            Get
                Return Me._Main_Vendors.Entity
            End Get
            Set(value As Main_Vendors)
                Dim previousValue As Main_Vendors = Me._Main_Vendors.Entity
                ' Same entry test as GL_Ledger: the body runs on a different vendor, or on any
                ' assignment while the reference is still unloaded.
                If ((Object.Equals(previousValue, value) = False) _
                            OrElse (Me._Main_Vendors.HasLoadedOrAssignedValue = False)) Then
                    Me.SendPropertyChanging()
                    If (Not (previousValue) Is Nothing) Then
                        Me._Main_Vendors.Entity = Nothing
                        ' The old vendor loses this row from its AP_Ledger collection before the
                        ' new vendor is stored.
                        previousValue.AP_Ledger.Remove(Me)
                    End If
                    Me._Main_Vendors.Entity = value
                    If (Not (value) Is Nothing) Then
                        value.AP_Ledger.Add(Me)
                        ' Written to the field for the same reason as _IdLedger, because the
                        ' IdVendor setter would throw now that the reference is assigned.
                        Me._IdVendor = value.Id
                    Else
                        Me._IdVendor = New System.Nullable(Of Long)()
                    End If
                    Me.SendPropertyChanged("Main_Vendors")
                End If
            End Set
        End Property

        ''' <summary>
        ''' LINQ to SQL change tracking subscribes here. Without a listener, edits are only visible
        ''' to the DataContext by comparing values at submit.
        ''' </summary>
        Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Protected Overridable Sub SendPropertyChanging()
            ' VB exposes the event's handler list as PropertyChangingEvent, and it is Nothing
            ' until something subscribes.
            If (Not (Me.PropertyChangingEvent) Is Nothing) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub

        ''' <summary>
        ''' Unlike the changing event, each call builds new arguments that carry the property name,
        ''' so bound controls can refresh just that property.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanged(propertyName As [String])
            If (Not (Me.PropertyChangedEvent) Is Nothing) Then
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
            End If
        End Sub

        ''' <summary>
        ''' Runs when a detail is added to AP_LedgerDetails. Raising PropertyChanging first records
        ''' this ledger as touched, and then the detail's reference is pointed at this row.
        ''' </summary>
        Private Sub attach_AP_LedgerDetails(entity As AP_LedgerDetails)
            Me.SendPropertyChanging()
            entity.AP_Ledger = Me
        End Sub

        ''' <summary>
        ''' Runs when a detail is removed from the set. It clears the detail's AP_Ledger reference
        ''' so the detail no longer points at this ledger.
        ''' </summary>
        Private Sub detach_AP_LedgerDetails(entity As AP_LedgerDetails)
            Me.SendPropertyChanging()
            entity.AP_Ledger = Nothing
        End Sub
    End Class
End Namespace
