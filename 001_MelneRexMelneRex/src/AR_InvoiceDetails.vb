    ''' <summary>
    ''' Maps one invoice line to a LINQ to SQL table; the attribute gives no name, so the table is
    ''' named after the class. Each column property compares the new value with the stored one. Only
    ''' when they differ does it raise PropertyChanging with a shared empty-name argument, store the
    ''' value and raise PropertyChanged with its own name, which is how a DataContext records the
    ''' line as modified. SalesItemID and InvoiceID are each paired with an EntityRef. The reference
    ''' setters keep the key, the reference and the parent's AR_InvoiceDetails collection in step,
    ''' and the key setters refuse changes once their reference is loaded or assigned.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.TableAttribute()>
    Public Class AR_InvoiceDetails
        Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' One instance serves every PropertyChanging event. The empty property name announces a
        ''' change to the entity as a whole rather than to one column, so no argument object is
        ''' built per setter call.
        ''' </summary>
        Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = _
                        New PropertyChangingEventArgs(String.Empty)

        Private _EntryType As String

        Private _SalesItemID As System.Nullable(Of Long)

        Private _Quantity As System.Nullable(Of Long)

        Private _QtyDecimal As System.Nullable(Of Decimal)

        Private _UnitPrice As System.Nullable(Of Decimal)

        Private _Amount As System.Nullable(Of Decimal)

        Private _Taxable As System.Nullable(Of Boolean)

        Private _DepartmentID As System.Nullable(Of Long)

        Private _Id As Long

        Private _InvoiceID As System.Nullable(Of Long)

        Private _Description As String

        ''' <summary>
        ''' Holds the sales item once loaded or assigned; its HasLoadedOrAssignedValue decides
        ''' whether SalesItemID may still be set directly.
        ''' </summary>
        Private _AR_SalesItems As EntityRef(Of AR_SalesItems)

        Private _AR_Invoices As EntityRef(Of AR_Invoices)

        Public Sub New()
            MyBase.New()
            ' Both references start neither loaded nor assigned, which is the only state in which
            ' SalesItemID and InvoiceID can be written through their own setters.
            Me._AR_SalesItems = New EntityRef(Of AR_SalesItems)()
            Me._AR_Invoices = New EntityRef(Of AR_Invoices)()
        End Sub

        ''' <summary>
        ''' One required character in the column. The setter checks neither length nor Nothing, so
        ''' both limits apply only when the row reaches the database.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EntryType", DbType:="NVarChar(1) NOT NULL", CanBeNull:=False)>
        Public Property EntryType() As String
            Get
                Return Me._EntryType
            End Get
            Set(ByVal value As String)
                ' String.Equals with two arguments treats two Nothing values as equal but Nothing
                ' and an empty string as different, so switching between them counts as a change
                ' and raises both events.
                If (String.Equals(Me._EntryType, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._EntryType = value
                    Me.SendPropertyChanged("EntryType")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalesItemID", DbType:="BigInt")>
        Public Property SalesItemID() As System.Nullable(Of Long)
            Get
                Return Me._SalesItemID
            End Get
            Set(ByVal value As System.Nullable(Of Long))
                ' Nullable Equals treats two empty values as equal and an empty value as different
                ' from 0, so clearing the key to Nothing is a real change.
                If (Me._SalesItemID.Equals(value) = False) Then
                    ' Once the sales item is loaded or assigned, the key may only change through
                    ' AR_SalesItems; changing the number alone would leave the key and the loaded
                    ' object naming different rows, so the setter throws instead.
                    If Me._AR_SalesItems.HasLoadedOrAssignedValue Then
                        Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging()
                    Me._SalesItemID = value
                    Me.SendPropertyChanged("SalesItemID")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Quantity", DbType:="BigInt")>
        Public Property Quantity() As System.Nullable(Of Long)
            Get
                Return Me._Quantity
            End Get
            Set(ByVal value As System.Nullable(Of Long))
                ' Quantity and QtyDecimal are separate columns, and neither setter updates the
                ' other.
                If (Me._Quantity.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Quantity = value
                    Me.SendPropertyChanged("Quantity")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The quantity with three decimal places, which the invoice and recurring-charge lines write.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_QtyDecimal", DbType:="Decimal(18,3)")>
        Public Property QtyDecimal() As System.Nullable(Of Decimal)
            Get
                Return Me._QtyDecimal
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._QtyDecimal.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._QtyDecimal = value
                    Me.SendPropertyChanged("QtyDecimal")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The column keeps two decimal places; the setter does no rounding, so any extra places
        ''' are lost only when the row is stored.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UnitPrice", DbType:="Decimal(18,2)")>
        Public Property UnitPrice() As System.Nullable(Of Decimal)
            Get
                Return Me._UnitPrice
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._UnitPrice.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._UnitPrice = value
                    Me.SendPropertyChanged("UnitPrice")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stored as given; nothing here computes it from a quantity and UnitPrice.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2)")>
        Public Property Amount() As System.Nullable(Of Decimal)
            Get
                Return Me._Amount
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Amount.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Amount = value
                    Me.SendPropertyChanged("Amount")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Taxable", DbType:="Bit")>
        Public Property Taxable() As System.Nullable(Of Boolean)
            Get
                Return Me._Taxable
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                ' Three states: True, False and no value, and moving from False to no value counts
                ' as a change.
                If (Me._Taxable.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Taxable = value
                    Me.SendPropertyChanged("Taxable")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentID", DbType:="BigInt")>
        Public Property DepartmentID() As System.Nullable(Of Long)
            Get
                Return Me._DepartmentID
            End Get
            Set(ByVal value As System.Nullable(Of Long))
                ' No association is mapped for this key, so any number is accepted at any time.
                If (Me._DepartmentID.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._DepartmentID = value
                    Me.SendPropertyChanged("DepartmentID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The database generates this key, and AutoSync.OnInsert copies it back after the insert,
        ''' so a new line keeps the Long default 0 until it has been inserted.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", Name:="id", DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, AutoSync:=AutoSync.OnInsert, IsDbGenerated:=True)>
        Public Property Id() As Long
            Get
                Return Me._Id
            End Get
            Set(ByVal value As Long)
                If ((Me._Id = value) _
                            = False) Then
                    Me.SendPropertyChanging()
                    Me._Id = value
                    Me.SendPropertyChanged("Id")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceID", DbType:="BigInt")>
        Public Property InvoiceID() As System.Nullable(Of Long)
            Get
                Return Me._InvoiceID
            End Get
            Set(ByVal value As System.Nullable(Of Long))
                If (Me._InvoiceID.Equals(value) = False) Then
                    ' Same rule as SalesItemID, tied to the AR_Invoices reference.
                    If Me._AR_Invoices.HasLoadedOrAssignedValue Then
                        Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging()
                    Me._InvoiceID = value
                    Me.SendPropertyChanged("InvoiceID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Text longer than 60 characters is not trimmed here; the column's limit applies only when
        ''' the row is written.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(60)")>
        Public Property Description() As String
            Get
                Return Me._Description
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._Description, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Description = value
                    Me.SendPropertyChanged("Description")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idSalesItem", Storage:="_AR_SalesItems", ThisKey:="SalesItemID", OtherKey:="Id", IsForeignKey:=True)>
        Public Property AR_SalesItems() As AR_SalesItems
            Get
                Return Me._AR_SalesItems.Entity
            End Get
            Set(ByVal value As AR_SalesItems)
                Dim previousValue As AR_SalesItems = Me._AR_SalesItems.Entity
                ' The second test lets an equal value through while the reference is still
                ' unloaded, for example Nothing onto a fresh line, so that the first assignment is
                ' recorded.
                If ((Object.Equals(previousValue, value) = False) _
                            OrElse (Me._AR_SalesItems.HasLoadedOrAssignedValue = False)) Then
                    Me.SendPropertyChanging()
                    If ((previousValue Is Nothing) _
                                = False) Then
                        ' The reference is cleared before the old sales item's collection removes
                        ' this line. If that removal calls back into this setter, the reference
                        ' already equals Nothing, so the call stops at the equality test instead
                        ' of recursing.
                        Me._AR_SalesItems.Entity = Nothing
                        previousValue.AR_InvoiceDetails.Remove(Me)
                    End If
                    ' Setting the reference before adding to the new parent's collection does the
                    ' same for the add: a callback that assigns this property finds it already
                    ' equal.
                    Me._AR_SalesItems.Entity = value
                    If ((value Is Nothing) _
                                = False) Then
                        value.AR_InvoiceDetails.Add(Me)
                        ' The field is written directly, so the SalesItemID check does not throw
                        ' and no separate SalesItemID change is raised. Assigning a sales item
                        ' whose Id is 42 leaves SalesItemID at 42, while a sales item not yet
                        ' inserted, still at Id 0, gives 0.
                        Me._SalesItemID = value.Id
                    Else
                        ' Clearing the reference clears the key too, leaving the line linked to no
                        ' sales item.
                        Me._SalesItemID = CType(Nothing, System.Nullable(Of Long))
                    End If
                    Me.SendPropertyChanged("AR_SalesItems")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="InvoiceID", Storage:="_AR_Invoices", ThisKey:="InvoiceID,InvoiceID", OtherKey:="Id,Id", IsForeignKey:=True)>
        Public Property AR_Invoices() As AR_Invoices
            Get
                Return Me._AR_Invoices.Entity
            End Get
            Set(ByVal value As AR_Invoices)
                Dim previousValue As AR_Invoices = Me._AR_Invoices.Entity
                ' Follows the same steps as AR_SalesItems, with the invoice's AR_InvoiceDetails
                ' collection and InvoiceID as the key.
                If ((Object.Equals(previousValue, value) = False) _
                            OrElse (Me._AR_Invoices.HasLoadedOrAssignedValue = False)) Then
                    Me.SendPropertyChanging()
                    If ((previousValue Is Nothing) _
                                = False) Then
                        Me._AR_Invoices.Entity = Nothing
                        previousValue.AR_InvoiceDetails.Remove(Me)
                    End If
                    Me._AR_Invoices.Entity = value
                    If ((value Is Nothing) _
                                = False) Then
                        value.AR_InvoiceDetails.Add(Me)
                        Me._InvoiceID = value.Id
                        Me._InvoiceID = value.Id
                    Else
                        Me._InvoiceID = CType(Nothing, System.Nullable(Of Long))
                        Me._InvoiceID = CType(Nothing, System.Nullable(Of Long))
                    End If
                    Me.SendPropertyChanged("AR_Invoices")
                End If
            End Set
        End Property

        Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Overridable Sub SendPropertyChanging()
            ' PropertyChangingEvent is the field Visual Basic creates behind the PropertyChanging
            ' event; it stays Nothing until a handler, such as a tracking DataContext, attaches.
            If ((Me.PropertyChangingEvent Is Nothing) _
                        = False) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub

        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
            If ((Me.PropertyChangedEvent Is Nothing) _
                        = False) Then
                ' A fresh argument carries the property's name, so listeners can tell which column
                ' or reference changed.
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
            End If
        End Sub

    End Class

