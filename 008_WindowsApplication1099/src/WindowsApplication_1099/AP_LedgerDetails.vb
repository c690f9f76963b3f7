' Maps one detail row of an accounts-payable ledger entry to a database table through LINQ to SQL,
' holding an amount, a credit flag, an invoice number and three nullable foreign keys. Each column
' setter compares the old and new values and, only on a change, raises PropertyChanging, writes
' the field, then raises PropertyChanged, so change tracking can record the original value before
' it is overwritten. Each foreign key has an EntityRef partner. Setting the reference property
' keeps the key and the parent's AP_LedgerDetails collection in step. Setting the raw key after
' that reference has been loaded or assigned throws.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Collections.Generic
Imports System.ComponentModel

Namespace WindowsApplication_1099
''' <summary>
''' With no Name given, LINQ to SQL takes the table name from the class name.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class AP_LedgerDetails
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' A single shared instance with an empty property name is reused for every PropertyChanging
    ''' raise, so no allocation happens per set; listeners cannot tell from it which property is
    ''' changing.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _Id As Long

    Private _Amount As System.Nullable(Of Decimal)

    Private _Credit As System.Nullable(Of Boolean)

    Private _IdChartOfAccounts As System.Nullable(Of Long)

    Private _IdDept As System.Nullable(Of Long)

    Private _IdAPLedger As System.Nullable(Of Long)

    Private _InvoiceNumber As String

    ''' <summary>
    ''' These hold the three parent rows and can be loaded lazily; each must stay consistent with
    ''' its matching Id field above.
    ''' </summary>
    Private _AP_Ledger As EntityRef(Of AP_Ledger)

    Private _GL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)

    Private _Main_Departments As EntityRef(Of Main_Departments)

    ''' <summary>
    ''' EntityRef is a structure, and fresh empty values start with HasLoadedOrAssignedValue false,
    ''' so the raw key properties stay settable until a reference is touched.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me._AP_Ledger = New EntityRef(Of AP_Ledger)
        Me._GL_ChartOfAccounts = New EntityRef(Of GL_ChartOfAccounts)
        Me._Main_Departments = New EntityRef(Of Main_Departments)
    End Sub

    ''' <summary>
    ''' The database generates this identity key, and AutoSync.OnInsert makes the DataContext copy
    ''' the generated value back into _Id after the row is inserted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Assigning the value already held raises no events, so the row is not marked as
            ' changed.
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2)")>  _
    Public Property Amount() As System.Nullable(Of Decimal)
        Get
            Return Me._Amount
        End Get
        Set
            ' Nullable Equals treats Nothing as equal to Nothing, but Nothing versus 0D as
            ' different, so going from no amount to 0 still counts as a change.
            If (Me._Amount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Amount = value
                Me.SendPropertyChanged("Amount")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Credit", DbType:="Bit")>  _
    Public Property Credit() As System.Nullable(Of Boolean)
        Get
            Return Me._Credit
        End Get
        Set
            If (Me._Credit.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Credit = value
                Me.SendPropertyChanged("Credit")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdChartOfAccounts", DbType:="BigInt")>  _
    Public Property IdChartOfAccounts() As System.Nullable(Of Long)
        Get
            Return Me._IdChartOfAccounts
        End Get
        Set
            If (Me._IdChartOfAccounts.Equals(value) = false) Then
                ' Once the chart-of-accounts reference is loaded or assigned, the key belongs to
                ' it, and changing the number directly would make the two disagree; change the
                ' GL_ChartOfAccounts property instead.
                If Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._IdChartOfAccounts = value
                Me.SendPropertyChanged("IdChartOfAccounts")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdDept", DbType:="BigInt")>  _
    Public Property IdDept() As System.Nullable(Of Long)
        Get
            Return Me._IdDept
        End Get
        Set
            If (Me._IdDept.Equals(value) = false) Then
                ' The same guard applies here: with Main_Departments loaded or assigned, IdDept
                ' can only change through that reference.
                If Me._Main_Departments.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._IdDept = value
                Me.SendPropertyChanged("IdDept")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdAPLedger", DbType:="BigInt")>  _
    Public Property IdAPLedger() As System.Nullable(Of Long)
        Get
            Return Me._IdAPLedger
        End Get
        Set
            If (Me._IdAPLedger.Equals(value) = false) Then
                ' The same guard applies here: IdAPLedger is locked once the AP_Ledger reference
                ' is loaded or assigned.
                If Me._AP_Ledger.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._IdAPLedger = value
                Me.SendPropertyChanged("IdAPLedger")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvoiceNumber", DbType:="NVarChar(40)")>  _
    Public Property InvoiceNumber() As String
        Get
            Return Me._InvoiceNumber
        End Get
        Set
            ' The shared String.Equals accepts Nothing on either side; Nothing and an empty string
            ' count as different values.
            If (String.Equals(Me._InvoiceNumber, value) = false) Then
                Me.SendPropertyChanging
                Me._InvoiceNumber = value
                Me.SendPropertyChanged("InvoiceNumber")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idAPLedger", Storage:="_AP_Ledger", ThisKey:="IdAPLedger", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property AP_Ledger() As AP_Ledger
        Get
            Return Me._AP_Ledger.Entity
        End Get
        Set
            ' The previous parent is captured before anything changes, so this entity can be
            ' detached from that parent's collection.
            Dim previousValue As AP_Ledger = Me._AP_Ledger.Entity
            ' The setter also runs when the reference was never loaded or assigned, so assigning
            ' Nothing to an untouched reference still clears IdAPLedger.
            If ((Object.Equals(previousValue, value) = false) _
                        OrElse (Me._AP_Ledger.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    ' The reference is cleared before Remove. If the removal calls back into this
                    ' setter with Nothing, previousValue is then Nothing and the reference already
                    ' counts as assigned, so the guard skips and no loop forms.
                    Me._AP_Ledger.Entity = Nothing
                    previousValue.AP_LedgerDetails.Remove(Me)
                End If
                Me._AP_Ledger.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.AP_LedgerDetails.Add(Me)
                    ' The key is copied from the parent when it is assigned. For example, a parent
                    ' with Id 42 sets IdAPLedger to 42, and assigning Nothing sets it back to
                    ' Nothing.
                    Me._IdAPLedger = CType(value.Id,Long)
                Else
                    Me._IdAPLedger = CType(Nothing, System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("AP_Ledger")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idChartOfAccounts", Storage:="_GL_ChartOfAccounts", ThisKey:="IdChartOfAccounts", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
        Get
            Return Me._GL_ChartOfAccounts.Entity
        End Get
        Set
            ' This follows the same detach-then-attach sequence, moving this entity between chart
            ' accounts' AP_LedgerDetails collections and syncing IdChartOfAccounts.
            Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
            If ((Object.Equals(previousValue, value) = false) _
                        OrElse (Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._GL_ChartOfAccounts.Entity = Nothing
                    previousValue.AP_LedgerDetails.Remove(Me)
                End If
                Me._GL_ChartOfAccounts.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.AP_LedgerDetails.Add(Me)
                    Me._IdChartOfAccounts = CType(value.Id,Long)
                Else
                    Me._IdChartOfAccounts = CType(Nothing, System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("GL_ChartOfAccounts")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idDept", Storage:="_Main_Departments", ThisKey:="IdDept", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property Main_Departments() As Main_Departments
        Get
            Return Me._Main_Departments.Entity
        End Get
        Set
            ' This follows the same sequence for the department, keeping IdDept and the
            ' department's AP_LedgerDetails collection aligned.
            Dim previousValue As Main_Departments = Me._Main_Departments.Entity
            If ((Object.Equals(previousValue, value) = false) _
                        OrElse (Me._Main_Departments.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._Main_Departments.Entity = Nothing
                    previousValue.AP_LedgerDetails.Remove(Me)
                End If
                Me._Main_Departments.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.AP_LedgerDetails.Add(Me)
                    Me._IdDept = CType(value.Id,Long)
                Else
                    Me._IdDept = CType(Nothing, System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("Main_Departments")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' PropertyChangingEvent is VB's hidden backing field for the event; it is Nothing when no
    ''' handler is attached, and then nothing is raised.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the changing event, each raise creates new arguments that carry the property name.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
