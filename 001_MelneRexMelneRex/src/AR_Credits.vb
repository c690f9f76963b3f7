' Maps one credit row to a LINQ to SQL table. Each column sits in a private field behind a
' property that raises PropertyChanging before the write and PropertyChanged after it, and only
' when the value actually differs. The credit points to one customer through CustomerID and holds
' a set of credit detail lines. Setting AR_Customers keeps both sides in step: it takes the credit
' out of the old customer's AR_Credits, adds it to the new one's, and copies that customer's Id
' into the key field. Once the customer reference is loaded or assigned, CustomerID can change
' only through AR_Customers.
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class AR_Credits
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared instance serves every change. Its empty name says the entity as a whole is about
    ''' to change, not one particular property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _Id As Long
    
    Private _CustomerID As System.Nullable(Of Long)
    
    Private _CreditTypeInfo As System.Nullable(Of Short)
    
    Private _CreditCurrentBalance As System.Nullable(Of Decimal)
    
    Private _CreditAmount As System.Nullable(Of Decimal)
    
    Private _CreditDate As System.Nullable(Of Date)
    
    Private _CreateDate As System.Nullable(Of Date)
    
    Private _ChangedDate As System.Nullable(Of Date)
    
    ''' <summary>
    ''' Holds the detail lines whose CreditID matches this credit's Id.
    ''' </summary>
    Private _AR_CreditDetails As EntitySet(Of AR_CreditDetails)
    
    Private _AR_Customers As EntityRef(Of AR_Customers)
    
    Public Sub New()
        MyBase.New
        ' The two callbacks run as details enter or leave the set. They point each detail's
        ' AR_Credits at this credit or clear it.
        Me._AR_CreditDetails = New EntitySet(Of AR_CreditDetails)(AddressOf Me.attach_AR_CreditDetails, AddressOf Me.detach_AR_CreditDetails)
        ' The default value is an empty reference that counts as neither loaded nor assigned, so
        ' CustomerID can be set directly until it is.
        Me._AR_Customers = CType(Nothing, EntityRef(Of AR_Customers))
    End Sub
    
    ''' <summary>
    ''' The database assigns this key on insert, and AutoSync reads it back afterwards. Until then
    ''' it stays 0.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, Name:="id")>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerID", DbType:="BigInt")>  _
    Public Property CustomerID() As System.Nullable(Of Long)
        Get
            Return Me._CustomerID
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal, so clearing an already empty key
            ' raises nothing.
            If (Me._CustomerID.Equals(value) = false) Then
                ' A loaded or assigned customer would otherwise disagree with a key changed on its
                ' own. Change the customer through AR_Customers instead.
                If Me._AR_Customers.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._CustomerID = value
                Me.SendPropertyChanged("CustomerID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreditTypeInfo", DbType:="SmallInt")>  _
    Public Property CreditTypeInfo() As System.Nullable(Of Short)
        Get
            Return Me._CreditTypeInfo
        End Get
        Set
            If (Me._CreditTypeInfo.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CreditTypeInfo = value
                Me.SendPropertyChanged("CreditTypeInfo")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The column keeps two decimal places, so 12.345 does not survive a save unchanged.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreditCurrentBalance", DbType:="Decimal(18,2)")>  _
    Public Property CreditCurrentBalance() As System.Nullable(Of Decimal)
        Get
            Return Me._CreditCurrentBalance
        End Get
        Set
            If (Me._CreditCurrentBalance.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CreditCurrentBalance = value
                Me.SendPropertyChanged("CreditCurrentBalance")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreditAmount", DbType:="Decimal(18,2)")>  _
    Public Property CreditAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._CreditAmount
        End Get
        Set
            If (Me._CreditAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CreditAmount = value
                Me.SendPropertyChanged("CreditAmount")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreditDate", DbType:="DateTime")>  _
    Public Property CreditDate() As System.Nullable(Of Date)
        Get
            Return Me._CreditDate
        End Get
        Set
            If (Me._CreditDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CreditDate = value
                Me.SendPropertyChanged("CreditDate")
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
    
    ''' <summary>
    ''' NO ACTION means deleting a credit does not remove its detail rows in the database.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CreditID", Storage:="_AR_CreditDetails", ThisKey:="Id", OtherKey:="CreditID", DeleteRule:="NO ACTION")>  _
    Public Property AR_CreditDetails() As EntitySet(Of AR_CreditDetails)
        Get
            Return Me._AR_CreditDetails
        End Get
        Set
            ' Assign replaces the set's contents, so the attach and detach callbacks run for the
            ' items that come and go.
            Me._AR_CreditDetails.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CustomerID", Storage:="_AR_Customers", ThisKey:="CustomerID,CustomerID,CustomerID,CustomerID,CustomerID", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property AR_Customers() As AR_Customers
        Get
            Return Me._AR_Customers.Entity
        End Get
        Set
            Dim previousValue As AR_Customers = Me._AR_Customers.Entity
            ' The second test lets the first assignment through even when it equals the unloaded
            ' default. From then on the reference counts as assigned.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._AR_Customers.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    ' The reference is cleared before Remove runs. If the collection calls back
                    ' into this setter, it then finds no previous customer to detach again.
                    Me._AR_Customers.Entity = Nothing
                    previousValue.AR_Credits.Remove(Me)
                End If
                Me._AR_Customers.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.AR_Credits.Add(Me)
                    ' The field is written directly because the reference is now assigned, so the
                    ' CustomerID setter would throw.
                    Me._CustomerID = value.Id
                    Me._CustomerID = value.Id
                    Me._CustomerID = value.Id
                    Me._CustomerID = value.Id
                    Me._CustomerID = value.Id
                Else
                    ' Clearing the customer also empties the key, so a saved row keeps no customer
                    ' link.
                    Me._CustomerID = CType(Nothing,Long?)
                    Me._CustomerID = CType(Nothing,Long?)
                    Me._CustomerID = CType(Nothing,Long?)
                    Me._CustomerID = CType(Nothing,Long?)
                    Me._CustomerID = CType(Nothing,Long?)
                End If
                ' Only AR_Customers is announced here. Listeners to CustomerID get no separate
                ' event, although its value may have changed.
                Me.SendPropertyChanged("AR_Customers")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        ' With no handler attached nothing is raised, and the shared arguments go unused.
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            ' New arguments are built only when someone listens, and each carries the changed
            ' property's name.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
    ''' <summary>
    ''' Runs when a detail is added to AR_CreditDetails. The credit signals a change first, then the
    ''' detail's AR_Credits is pointed at this credit.
    ''' </summary>
    Private Sub attach_AR_CreditDetails(ByVal entity As AR_CreditDetails)
        Me.SendPropertyChanging
        entity.AR_Credits = Me
    End Sub
    
    ''' <summary>
    ''' Runs when a detail leaves the set. The detail's AR_Credits is set to Nothing after this
    ''' credit signals the change.
    ''' </summary>
    Private Sub detach_AR_CreditDetails(ByVal entity As AR_CreditDetails)
        Me.SendPropertyChanging
        entity.AR_Credits = Nothing
    End Sub
End Class
