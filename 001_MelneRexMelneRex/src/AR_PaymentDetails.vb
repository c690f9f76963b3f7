' A LINQ to SQL entity for one payment-detail row that ties an amount, a payment type and an open
' flag to an invoice and to a payment. Because the TableAttribute has no Name, the table name
' comes from the class name. Every setter does the same thing in order: it compares the new value
' with the old one, raises PropertyChanging, stores the value, then raises PropertyChanged, which
' lets a listening change tracker record edits. The InvoiceID and PaymentID keys are kept in step
' with the AR_Invoices and AR_Payments references, and a key cannot be set directly once its
' reference is loaded or assigned.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel


<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class AR_PaymentDetails
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared args object, naming no particular property, is reused for every changing
    ''' notification, so PropertyChanging handlers cannot tell which property is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _Id As Long

    Private _PaymentType As Nullable(Of Short)

    Private _InvoiceID As Nullable(Of Long)

    Private _PaymentID As Nullable(Of Long)

    Private _OpenPayment As Nullable(Of Boolean)

    Private _PaymentAmount As Nullable(Of Decimal)

    ''' <summary>
    ''' Holds the parent invoice once it is loaded or assigned, and HasLoadedOrAssignedValue is the
    ''' flag that the InvoiceID setter checks.
    ''' </summary>
    Private _AR_Invoices As EntityRef(Of AR_Invoices)

    Private _AR_Payments As EntityRef(Of AR_Payments)

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Partial Private Sub OnCreated()
    End Sub

    Public Sub New()

        MyBase.New
        ' References start empty and are created before OnCreated, so the partial hook can use
        ' them.
        Me._AR_Invoices = New EntityRef(Of AR_Invoices)()
        Me._AR_Payments = New EntityRef(Of AR_Payments)()
        OnCreated
    End Sub

    ''' <summary>
    ''' The database identity generates this key. AutoSync.OnInsert reads the new value back after
    ''' insert, and any Id set on a new record is not inserted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Assigning the current value does nothing, so no events are raised, for example
            ' setting Id from 5 to 5.
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaymentType", DbType:="SmallInt")>  _
    Public Property PaymentType As Nullable(Of Short)
        Get
            Return Me._PaymentType
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal, but Nothing and 0 as different,
            ' so changing from Nothing to 0 counts as a change and raises both events.
            If (Me._PaymentType.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PaymentType = value
                Me.SendPropertyChanged("PaymentType")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceID", DbType:="BigInt")>  _
    Public Property InvoiceID As Nullable(Of Long)
        Get
            Return Me._InvoiceID
        End Get
        Set
            If (Me._InvoiceID.Equals(value) = false) Then
                ' This check runs only when the value really differs. Once the parent invoice has
                ' been loaded or assigned, the key must be changed through AR_Invoices instead, or
                ' this throws.
                If Me._AR_Invoices.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._InvoiceID = value
                Me.SendPropertyChanged("InvoiceID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaymentID", DbType:="BigInt")>  _
    Public Property PaymentID As Nullable(Of Long)
        Get
            Return Me._PaymentID
        End Get
        Set
            If (Me._PaymentID.Equals(value) = false) Then
                ' Follows the same rule as InvoiceID: a PaymentID that differs can't be set once
                ' AR_Payments is loaded or assigned.
                If Me._AR_Payments.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._PaymentID = value
                Me.SendPropertyChanged("PaymentID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A nullable Bit has three states, and Nothing is distinct from False, so tests of this flag
    ''' must handle Nothing.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OpenPayment", DbType:="Bit")>  _
    Public Property OpenPayment As Nullable(Of Boolean)
        Get
            Return Me._OpenPayment
        End Get
        Set
            If (Me._OpenPayment.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._OpenPayment = value
                Me.SendPropertyChanged("OpenPayment")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal(18,2) keeps two decimal places and at most 16 digits before the point, e.g. 1250.75
    ''' fits.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PaymentAmount", DbType:="Decimal(18,2)")>  _
    Public Property PaymentAmount As Nullable(Of Decimal)
        Get
            Return Me._PaymentAmount
        End Get
        Set
            If (Me._PaymentAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PaymentAmount = value
                Me.SendPropertyChanged("PaymentAmount")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting this property moves the detail between invoices' AR_PaymentDetails collections and
    ''' rewrites the InvoiceID key, so the reference, the key and both ends stay consistent.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="InvoiceID", Storage:="_AR_Invoices", ThisKey:="InvoiceID,InvoiceID", OtherKey:="Id,Id", IsForeignKey:=true)>  _
    Public Property AR_Invoices As AR_Invoices
        Get
            Return Me._AR_Invoices.Entity
        End Get
        Set
            Dim previousValue As AR_Invoices = Me._AR_Invoices.Entity
            ' The setter also proceeds when the reference has never been loaded or assigned, so
            ' assigning Nothing to an untouched reference still marks it assigned and raises both
            ' events.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._AR_Invoices.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                ' Detaches from the old invoice first, so that its collection no longer lists this
                ' detail before the new parent is stored.
                If (Not (previousValue) Is Nothing) Then
                    Me._AR_Invoices.Entity = Nothing
                    previousValue.AR_PaymentDetails.Remove(Me)
                End If
                Me._AR_Invoices.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AR_PaymentDetails.Add(Me)
                    ' Writes the backing field directly, bypassing the InvoiceID setter, which
                    ' would throw now that the reference is assigned. No InvoiceID change event is
                    ' raised.
                    Me._InvoiceID = value.Id
                    Me._InvoiceID = value.Id
                Else
                    ' Clearing the parent also clears the key, leaving the row with no invoice.
                    Me._InvoiceID = CType(Nothing, System.Nullable(Of Long))
                    Me._InvoiceID = CType(Nothing, System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("AR_Invoices")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Links each detail to its parent payment through PaymentID. This side holds the foreign key,
    ''' and AR_Payments.AR_PaymentDetails is the other end of the same association.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="PaymentID", Storage:="_AR_Payments", ThisKey:="PaymentID", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property AR_Payments As AR_Payments
        Get
            Return Me._AR_Payments.Entity
        End Get
        Set
            ' Works like AR_Invoices: it detaches from the old payment, adds this detail to the
            ' new payment's collection, and copies that payment's Id into _PaymentID.
            Dim previousValue As AR_Payments = Me._AR_Payments.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._AR_Payments.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._AR_Payments.Entity = Nothing
                    previousValue.AR_PaymentDetails.Remove(Me)
                End If
                Me._AR_Payments.Entity = value
                If (Not (value) Is Nothing) Then
                    value.AR_PaymentDetails.Add(Me)
                    ' Assigning a payment with Id 42 sets _PaymentID to 42 without going through
                    ' the PaymentID setter.
                    Me._PaymentID = value.Id
                Else
                    Me._PaymentID = CType(Nothing, System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("AR_Payments")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Called before each field write, so a listener can capture the state before it is
    ''' overwritten. Overridable lets a subclass intercept it.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' Checks the backing delegate of the event, so nothing is raised when no handler is
        ' attached.
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the changing event, each call builds new args carrying the exact property name, for
    ''' example "PaymentAmount".
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
