''' <summary>
''' Maps one line of a recurring charge to a LINQ to SQL table. It has the invoice line's columns
''' plus a RecurringChargesID key that links it to its AR_RecurringChargesInfo parent. Setters raise
''' PropertyChanging, store the value and raise PropertyChanged only when the value really changes,
''' which lets a DataContext record the line as modified. The AR_RecurringChargesInfo setter updates
''' the key and the parent's AR_RecurringChargesDetails collection together, and RecurringChargesID
''' refuses direct changes once that reference is loaded or assigned.
''' </summary>
<Table()>  _
Public Class AR_RecurringChargesDetails
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    ''' <summary>
    ''' Shared by every instance; its empty property name marks the whole entity as about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _Id As Long
    
    Private _EntryType As String
    
    Private _SalesItemID As System.Nullable(Of Long)
    
    Private _Description As String
    
    Private _Quantity As System.Nullable(Of Long)

    Private _QtyDecimal As System.Nullable(Of Decimal)
    
    Private _UnitPrice As System.Nullable(Of Decimal)
    
    Private _Amount As System.Nullable(Of Decimal)
    
    Private _Taxable As System.Nullable(Of Boolean)
    
    Private _DepartmentID As System.Nullable(Of Long)
    
    Private _RecurringChargesID As System.Nullable(Of Long)
    
    ''' <summary>
    ''' Starts neither loaded nor assigned, the state in which RecurringChargesID may still be
    ''' written directly.
    ''' </summary>
    Private _AR_RecurringChargesInfo As EntityRef(Of AR_RecurringChargesInfo)
    
    Public Sub New()
        MyBase.New
        Me._AR_RecurringChargesInfo = New EntityRef(Of AR_RecurringChargesInfo)()
    End Sub
    
    ''' <summary>
    ''' The database assigns this key on insert and AutoSync.OnInsert copies it back; until then it
    ''' keeps the Long default 0.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' A Set block without a parameter list uses the implicit value parameter. An equal
            ' value returns without raising either event.
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EntryType", DbType:="NVarChar(1) NOT NULL", CanBeNull:=false)>  _
    Public Property EntryType() As String
        Get
            Return Me._EntryType
        End Get
        Set
            If (String.Equals(Me._EntryType, value) = false) Then
                Me.SendPropertyChanging
                Me._EntryType = value
                Me.SendPropertyChanged("EntryType")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesItemID", DbType:="BigInt")>  _
    Public Property SalesItemID() As System.Nullable(Of Long)
        Get
            Return Me._SalesItemID
        End Get
        Set
            ' No association is mapped for this key here, so unlike the invoice line it can be
            ' changed at any time without a loaded-reference check.
            If (Me._SalesItemID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SalesItemID = value
                Me.SendPropertyChanged("SalesItemID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NText cannot be compared in an update's WHERE clause, so UpdateCheck.Never leaves this
    ''' column out of LINQ to SQL's optimistic concurrency check, and a conflicting edit to it alone
    ''' is not detected. Unlike the invoice line's 60-character description, it has no short length
    ''' limit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Quantity", DbType:="BigInt")>  _
    Public Property Quantity() As System.Nullable(Of Long)
        Get
            Return Me._Quantity
        End Get
        Set
            If (Me._Quantity.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Quantity = value
                Me.SendPropertyChanged("Quantity")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The quantity with three decimal places, copied to the invoice line when the charge is posted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_QtyDecimal", DbType:="Decimal(18,3)")>  _
    Public Property QtyDecimal() As System.Nullable(Of Decimal)
        Get
            Return Me._QtyDecimal
        End Get
        Set
            If (Me._QtyDecimal.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._QtyDecimal = value
                Me.SendPropertyChanged("QtyDecimal")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UnitPrice", DbType:="Decimal(18,2)")>  _
    Public Property UnitPrice() As System.Nullable(Of Decimal)
        Get
            Return Me._UnitPrice
        End Get
        Set
            If (Me._UnitPrice.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UnitPrice = value
                Me.SendPropertyChanged("UnitPrice")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2)")>  _
    Public Property Amount() As System.Nullable(Of Decimal)
        Get
            Return Me._Amount
        End Get
        Set
            If (Me._Amount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Amount = value
                Me.SendPropertyChanged("Amount")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Taxable", DbType:="Bit")>  _
    Public Property Taxable() As System.Nullable(Of Boolean)
        Get
            Return Me._Taxable
        End Get
        Set
            If (Me._Taxable.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Taxable = value
                Me.SendPropertyChanged("Taxable")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentID", DbType:="BigInt")>  _
    Public Property DepartmentID() As System.Nullable(Of Long)
        Get
            Return Me._DepartmentID
        End Get
        Set
            ' A plain column with no mapped association; any number, or none, is accepted.
            If (Me._DepartmentID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DepartmentID = value
                Me.SendPropertyChanged("DepartmentID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecurringChargesID", DbType:="BigInt")>  _
    Public Property RecurringChargesID() As System.Nullable(Of Long)
        Get
            Return Me._RecurringChargesID
        End Get
        Set
            If (Me._RecurringChargesID.Equals(value) = false) Then
                ' Once the parent charge is loaded or assigned, the key can only change through
                ' AR_RecurringChargesInfo, so the key and the reference keep naming the same row.
                If Me._AR_RecurringChargesInfo.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._RecurringChargesID = value
                Me.SendPropertyChanged("RecurringChargesID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="InfoID", Storage:="_AR_RecurringChargesInfo", ThisKey:="RecurringChargesID", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property AR_RecurringChargesInfo() As AR_RecurringChargesInfo
        Get
            Return Me._AR_RecurringChargesInfo.Entity
        End Get
        Set
            Dim previousValue As AR_RecurringChargesInfo = Me._AR_RecurringChargesInfo.Entity
            ' The second test admits an equal value while the reference is still unloaded, so the
            ' first assignment is recorded even when it changes nothing.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._AR_RecurringChargesInfo.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    ' Clearing the reference before the old parent's collection removes this line
                    ' means a callback into this setter sees no change and returns.
                    Me._AR_RecurringChargesInfo.Entity = Nothing
                    previousValue.AR_RecurringChargesDetails.Remove(Me)
                End If
                Me._AR_RecurringChargesInfo.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.AR_RecurringChargesDetails.Add(Me)
                    ' The key is copied from the parent's Id into the field, bypassing the
                    ' RecurringChargesID check that would otherwise throw. A parent not yet
                    ' inserted still has Id 0.
                    Me._RecurringChargesID = value.Id
                Else
                    ' In Visual Basic, Nothing assigned to a Nullable(Of Long) leaves it with no
                    ' value, so the key is stored as NULL.
                    Me._RecurringChargesID = Nothing
                End If
                Me.SendPropertyChanged("AR_RecurringChargesInfo")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        ' Not binds more loosely than Is, so this reads as Not (field Is Nothing). The field is
        ' the one Visual Basic generates behind the PropertyChanging event.
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

