' Maps one payment detail line to a table through LINQ to SQL: the invoice number and date, the
' amounts due, paid and discounted, a description, and keys to a payment and a ledger row. Each
' column setter compares the old and new values and, only on a change, raises PropertyChanging,
' writes the field, then raises PropertyChanged, so change tracking sees the original first. Only
' the payment key is paired with an EntityRef. Its setter keeps IdAPPayments and the payment's
' AP_PaymentDetails collection aligned, and the raw key throws once that reference is loaded or
' assigned. IdAPLedger is a plain nullable column with no reference guarding it.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Collections.Generic
Imports System.ComponentModel

Namespace WindowsApplication_1099
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class AP_PaymentDetails
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' A single shared instance with an empty property name is reused for every PropertyChanging
    ''' raise, so handlers receive no property name.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _Id As Long

    Private _InvoiceNumber As String

    Private _AmtDue As System.Nullable(Of Decimal)

    Private _AmtPaid As System.Nullable(Of Decimal)

    Private _AmtDiscount As System.Nullable(Of Decimal)

    Private _Description As String

    Private _IdAPPayments As System.Nullable(Of Long)

    Private _IdAPLedger As System.Nullable(Of Long)

    Private _InvoiceDate As System.Nullable(Of Date)

    ''' <summary>
    ''' This is the only parent reference in the class; it must agree with _IdAPPayments.
    ''' </summary>
    Private _AP_Payments As EntityRef(Of AP_Payments)

    ''' <summary>
    ''' Starting from an empty EntityRef leaves HasLoadedOrAssignedValue false, so IdAPPayments can
    ''' be set directly until AP_Payments is read or assigned.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me._AP_Payments = New EntityRef(Of AP_Payments)
    End Sub

    ''' <summary>
    ''' This is a database-generated identity key; after an insert, AutoSync.OnInsert copies the
    ''' generated value back into _Id.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Assigning the same value is skipped, so no events fire and the row is not marked as
            ' changed.
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceNumber", DbType:="NVarChar(40)")>  _
    Public Property InvoiceNumber() As String
        Get
            Return Me._InvoiceNumber
        End Get
        Set
            If (String.Equals(Me._InvoiceNumber, value) = false) Then
                Me.SendPropertyChanging
                Me._InvoiceNumber = value
                Me.SendPropertyChanged("InvoiceNumber")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AmtDue", DbType:="Decimal(18,2)")>  _
    Public Property AmtDue() As System.Nullable(Of Decimal)
        Get
            Return Me._AmtDue
        End Get
        Set
            ' Nullable Equals counts Nothing versus 0D as a change, but Nothing versus Nothing as
            ' no change.
            If (Me._AmtDue.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AmtDue = value
                Me.SendPropertyChanged("AmtDue")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AmtPaid", DbType:="Decimal(18,2)")>  _
    Public Property AmtPaid() As System.Nullable(Of Decimal)
        Get
            Return Me._AmtPaid
        End Get
        Set
            If (Me._AmtPaid.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AmtPaid = value
                Me.SendPropertyChanged("AmtPaid")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AmtDiscount", DbType:="Decimal(18,2)")>  _
    Public Property AmtDiscount() As System.Nullable(Of Decimal)
        Get
            Return Me._AmtDiscount
        End Get
        Set
            If (Me._AmtDiscount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AmtDiscount = value
                Me.SendPropertyChanged("AmtDiscount")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(100)")>  _
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set
            ' The shared String.Equals tolerates Nothing on either side; Nothing and an empty
            ' string are treated as different.
            If (String.Equals(Me._Description, value) = false) Then
                Me.SendPropertyChanging
                Me._Description = value
                Me.SendPropertyChanged("Description")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdAPPayments", DbType:="BigInt")>  _
    Public Property IdAPPayments() As System.Nullable(Of Long)
        Get
            Return Me._IdAPPayments
        End Get
        Set
            If (Me._IdAPPayments.Equals(value) = false) Then
                ' With the payment reference loaded or assigned, changing only the number would
                ' desync the two, so the setter throws; reassign AP_Payments instead.
                If Me._AP_Payments.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._IdAPPayments = value
                Me.SendPropertyChanged("IdAPPayments")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdAPLedger", DbType:="BigInt")>  _
    Public Property IdAPLedger() As System.Nullable(Of Long)
        Get
            Return Me._IdAPLedger
        End Get
        Set
            ' No EntityRef backs this key in this class, so it can be changed at any time without
            ' the foreign-key guard.
            If (Me._IdAPLedger.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IdAPLedger = value
                Me.SendPropertyChanged("IdAPLedger")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceDate", DbType:="DateTime")>  _
    Public Property InvoiceDate() As System.Nullable(Of Date)
        Get
            Return Me._InvoiceDate
        End Get
        Set
            ' For example, an empty date changing to a real date fires both events, while the same
            ' date assigned twice fires neither.
            If (Me._InvoiceDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._InvoiceDate = value
                Me.SendPropertyChanged("InvoiceDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idAPPayments", Storage:="_AP_Payments", ThisKey:="IdAPPayments", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property AP_Payments() As AP_Payments
        Get
            Return Me._AP_Payments.Entity
        End Get
        Set
            ' The old payment is captured first so this line can be removed from that payment's
            ' collection.
            Dim previousValue As AP_Payments = Me._AP_Payments.Entity
            ' The setter also runs when the reference has never been loaded or assigned, so
            ' assigning Nothing to an untouched reference still resets IdAPPayments.
            If ((Object.Equals(previousValue, value) = false) _
                        OrElse (Me._AP_Payments.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    ' The reference is emptied before Remove, so a callback that sets it to
                    ' Nothing sees no previous payment and an assigned reference, and stops
                    ' without looping.
                    Me._AP_Payments.Entity = Nothing
                    previousValue.AP_PaymentDetails.Remove(Me)
                End If
                Me._AP_Payments.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.AP_PaymentDetails.Add(Me)
                    ' The key is copied from the new payment, so assigning a payment with Id 7
                    ' makes IdAPPayments 7, and assigning Nothing clears it.
                    Me._IdAPPayments = CType(value.Id,Long)
                Else
                    Me._IdAPPayments = CType(Nothing, System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("AP_Payments")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' The event's hidden backing field is Nothing when no handler is attached, and then the raise
    ''' is skipped.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Each call builds new arguments carrying the property name, unlike the shared empty arguments
    ''' used for PropertyChanging.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
