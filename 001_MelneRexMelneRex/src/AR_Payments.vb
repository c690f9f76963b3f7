' Maps one row of a payments table to an object that LINQ to SQL can query, track and save. Every
' column property raises PropertyChanging before writing its backing field and PropertyChanged
' after, so a DataContext can snapshot original values and record the edit. The AR_Customers
' reference keeps the CustomerID key and the customer's AR_Payments collection in step. The
' AR_PaymentDetails set calls the attach and detach handlers whenever a detail is added or
' removed, and these set the detail's back-reference to this payment.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel


<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class AR_Payments
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared argument object with an empty property name is reused for every PropertyChanging
    ''' raise, so no allocation is made per change, but a listener cannot tell from it which
    ''' property is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Backing fields are named in each column's Storage setting, so rows loaded from the database
    ''' are written straight into these fields without raising notifications.
    ''' </summary>
    Private _Id As Long

    Private _CustomerID As Nullable(Of Long)

    Private _PaymentDate As Nullable(Of Date)

    Private _PaymentCheckNumber As String

    Private _PaymentAmount As Nullable(Of Decimal)

    Private _PaymentUsed As Nullable(Of Boolean)

    Private _CreateDate As Nullable(Of Date)

    Private _ChangedDate As Nullable(Of Date)

    Private _UserID As Nullable(Of Short)

    Private _PostID As Nullable(Of Long)

    Private _GLPosted As Nullable(Of Boolean)

    ''' <summary>
    ''' Holds the customer once it is loaded or assigned; HasLoadedOrAssignedValue reports whether
    ''' that has happened.
    ''' </summary>
    Private _AR_Customers As EntityRef(Of AR_Customers)

    Private _AR_PaymentDetails As EntitySet(Of AR_PaymentDetails)

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Partial Private Sub OnCreated()
    End Sub

    ''' <summary>
    ''' Both association holders are created before OnCreated runs, so a partial OnCreated can
    ''' already use them.
    ''' </summary>
    Public Sub New()

        MyBase.New
        Me._AR_Customers = New EntityRef(Of AR_Customers)()
        ' The two callbacks run as details enter or leave the set and keep each detail pointing
        ' back at this payment.
        Me._AR_PaymentDetails = New EntitySet(Of AR_PaymentDetails)(AddressOf Me.attach_AR_PaymentDetails, AddressOf Me.detach_AR_PaymentDetails)
        OnCreated
    End Sub

    ''' <summary>
    ''' The database generates the identity value; AutoSync.OnInsert copies it back into _Id after
    ''' the row is inserted, so a new payment reads 0 until then.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Assigning the current value raises nothing, so the tracker records no change.
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerID", DbType:="BigInt")>  _
    Public Property CustomerID As Nullable(Of Long)
        Get
            Return Me._CustomerID
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal, so clearing an already empty key
            ' does nothing.
            If (Me._CustomerID.Equals(value) = false) Then
                ' After the customer reference has been loaded or assigned, only a different raw
                ' key throws; change AR_Customers instead. Assigning the same key is still allowed
                ' because the check above skips it.
                If Me._AR_Customers.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._CustomerID = value
                Me.SendPropertyChanged("CustomerID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaymentDate", DbType:="DateTime")>  _
    Public Property PaymentDate As Nullable(Of Date)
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaymentCheckNumber", DbType:="NVarChar(20)")>  _
    Public Property PaymentCheckNumber As String
        Get
            Return Me._PaymentCheckNumber
        End Get
        Set
            ' Shared String.Equals accepts Nothing on either side and is case-sensitive, so
            ' changing "a1" to "A1" counts as an edit.
            If (String.Equals(Me._PaymentCheckNumber, value) = false) Then
                Me.SendPropertyChanging
                Me._PaymentCheckNumber = value
                Me.SendPropertyChanged("PaymentCheckNumber")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaymentAmount", DbType:="Decimal(18,2)")>  _
    Public Property PaymentAmount As Nullable(Of Decimal)
        Get
            Return Me._PaymentAmount
        End Get
        Set
            ' Decimal equality compares values, so replacing 1.0 with 1.00 raises no events.
            If (Me._PaymentAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PaymentAmount = value
                Me.SendPropertyChanged("PaymentAmount")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaymentUsed", DbType:="Bit")>  _
    Public Property PaymentUsed As Nullable(Of Boolean)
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate As Nullable(Of Date)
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
    Public Property ChangedDate As Nullable(Of Date)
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="SmallInt")>  _
    Public Property UserID As Nullable(Of Short)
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostID", DbType:="BigInt")>  _
    Public Property PostID As Nullable(Of Long)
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GLPosted", DbType:="Bit")>  _
    Public Property GLPosted As Nullable(Of Boolean)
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

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CustomerID", Storage:="_AR_Customers", ThisKey:="CustomerID,CustomerID,CustomerID,CustomerID,CustomerID", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property AR_Customers As AR_Customers
        Get
            Return Me._AR_Customers.Entity
        End Get
        Set
            Dim previousValue As AR_Customers = Me._AR_Customers.Entity
            ' OrElse lets the assignment proceed while the reference is still untouched, even when
            ' value equals previousValue (for example both Nothing).
            If ((Object.Equals(previousValue, value)  _
                        = false)  _
                        OrElse (Me._AR_Customers.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    ' The reference is cleared before Remove. If Remove sets this property back to
                    ' Nothing, it then finds both values Nothing and a loaded reference, so that
                    ' inner set does nothing.
                    Me._AR_Customers.Entity = Nothing
                    previousValue.AR_Payments.Remove(Me)
                End If
                Me._AR_Customers.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    ' The entity is assigned before Add for the same reason. A re-entrant set with
                    ' this same customer is then a no-op.
                    value.AR_Payments.Add(Me)
                    ' The key is written to the field, not through CustomerID, so that setter's
                    ' guard cannot throw here. Example: assigning a customer whose Id is 42 leaves
                    ' CustomerID at 42; a customer not yet inserted gives 0.
                    Me._CustomerID = value.Id
                    Me._CustomerID = value.Id
                    Me._CustomerID = value.Id
                    Me._CustomerID = value.Id
                    Me._CustomerID = value.Id
                Else
                    ' Removing the customer also empties the foreign key, so saving stores NULL.
                    Me._CustomerID = CType(Nothing,System.Nullable(Of Long))
                    Me._CustomerID = CType(Nothing,System.Nullable(Of Long))
                    Me._CustomerID = CType(Nothing,System.Nullable(Of Long))
                    Me._CustomerID = CType(Nothing,System.Nullable(Of Long))
                    Me._CustomerID = CType(Nothing,System.Nullable(Of Long))
                End If
                ' Only "AR_Customers" is announced, even though CustomerID changes too.
                Me.SendPropertyChanged("AR_Customers")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Lists the details whose PaymentID equals this payment's Id.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="PaymentID", Storage:="_AR_PaymentDetails", ThisKey:="Id", OtherKey:="PaymentID", DeleteRule:="NO ACTION")>  _
    Public Property AR_PaymentDetails As EntitySet(Of AR_PaymentDetails)
        Get
            Return Me._AR_PaymentDetails
        End Get
        Set
            ' Assign replaces the set's contents instead of the set object, so the callbacks wired
            ' in the constructor stay attached.
            Me._AR_PaymentDetails.Assign(value)
        End Set
    End Property

    ''' <summary>
    ''' All properties pass the shared empty-name arguments through here. Overriding lets a subclass
    ''' change how the notice is raised.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' A new argument object carries the changed property's name each time.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    ''' <summary>
    ''' Raising PropertyChanging first marks this payment as modified before the detail's
    ''' AR_Payments is set to it.
    ''' </summary>
    Private Sub attach_AR_PaymentDetails(ByVal entity As AR_PaymentDetails)
        Me.SendPropertyChanging
        entity.AR_Payments = Me
    End Sub

    ''' <summary>
    ''' Clearing the detail's back-reference mirrors attach and likewise marks this payment as
    ''' changing first.
    ''' </summary>
    Private Sub detach_AR_PaymentDetails(ByVal entity As AR_PaymentDetails)
        Me.SendPropertyChanging
        entity.AR_Payments = Nothing
    End Sub
End Class
