' Two LINQ to SQL entity classes map table rows: a tax deposit payee with a name, three address
' lines and timestamps, and a set of direct deposit details with state, routing and account
' numbers. Every setter compares the new value with the stored one and, only when they differ,
' raises PropertyChanging before writing the field and PropertyChanged after it, so a DataContext
' change tracker can record the original value first. The payee owns a one-to-many EntitySet of
' PR_TaxInformation rows joined on IdPayee. Adding a row to that set or removing one runs the
' attach or detach handler, which sets or clears the child's back-reference so both ends stay in
' step. Ids are database identities that are copied back into the object after insert.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class PR_TaxDepositPayeeInformation
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared argument object with an empty property name is reused for every PropertyChanging
    ''' event from every instance, so no allocation happens per change. Listeners cannot learn from
    ''' PropertyChanging which property is about to change and must use PropertyChanged for that.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)


    Private _Id As Long

    Private _PayeeName As String

    Private _AddressLine1 As String

    Private _AddressLine2 As String

    Private _AddressLine3 As String

    Private _CreateDate As System.Nullable(Of Date)

    Private _ChangedDate As System.Nullable(Of Date)

    ''' <summary>
    ''' Holds the child rows whose IdPayee equals this payee's Id. The property getter returns this
    ''' field directly, so it must exist before any caller touches the property.
    ''' </summary>
    Private _PR_TaxInformation As EntitySet(Of PR_TaxInformation)

    Public Sub New()
        MyBase.New()
        ' The EntitySet calls the two delegates whenever an item is added or removed. Without
        ' them, changes to the set would not reach the child's back-reference.
        Me._PR_TaxInformation = New EntitySet(Of PR_TaxInformation)(AddressOf Me.attach_PR_TaxInformation, AddressOf Me.detach_PR_TaxInformation)
    End Sub

    ''' <summary>
    ''' The database assigns the key on insert, and AutoSync.OnInsert writes it back into _Id after
    ''' submit. A new object that has not been submitted still holds the Long default of 0.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Assigning the value already held does nothing. For example, setting Id to 5 when it
            ' is 5 raises no events, so the tracker sees no change.
            If ((Me._Id = value) _
                        = false) Then
                Me.SendPropertyChanging()
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If

        End Set

    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayeeName", DbType:="NVarChar(100)")>  _
    Public Property PayeeName() As String
        Get
            Return Me._PayeeName
        End Get
        Set
            ' The shared String.Equals handles Nothing, so Nothing equals Nothing but not "".
            ' Changing Nothing to "" therefore raises both events. The setter does not enforce the
            ' 100-character column size.
            If (String.Equals(Me._PayeeName, value) = false) Then
                Me.SendPropertyChanging()
                Me._PayeeName = value
                Me.SendPropertyChanged("PayeeName")
            End If

        End Set

    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddressLine1", DbType:="NVarChar(100)")>  _
    Public Property AddressLine1() As String
        Get
            Return Me._AddressLine1
        End Get
        Set
            If (String.Equals(Me._AddressLine1, value) = false) Then
                Me.SendPropertyChanging()
                Me._AddressLine1 = value
                Me.SendPropertyChanged("AddressLine1")
            End If

        End Set

    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddressLine2", DbType:="NVarChar(100)")>  _
    Public Property AddressLine2() As String
        Get
            Return Me._AddressLine2
        End Get
        Set
            If (String.Equals(Me._AddressLine2, value) = false) Then
                Me.SendPropertyChanging()
                Me._AddressLine2 = value
                Me.SendPropertyChanged("AddressLine2")
            End If

        End Set

    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddressLine3", DbType:="NVarChar(100)")>  _
    Public Property AddressLine3() As String
        Get
            Return Me._AddressLine3
        End Get
        Set
            If (String.Equals(Me._AddressLine3, value) = false) Then
                Me.SendPropertyChanging()
                Me._AddressLine3 = value
                Me.SendPropertyChanged("AddressLine3")
            End If

        End Set

    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal and a value as unequal to
            ' Nothing. Two dates compare by their full value including time, so a change of one
            ' second counts as a change.
            If (Me._CreateDate.Equals(value) = false) Then
                Me.SendPropertyChanging()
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
                Me.SendPropertyChanging()
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If

        End Set

    End Property

    ''' <summary>
    ''' Joins this payee's Id to IdPayee on PR_TaxInformation. Items in the set are the rows of that
    ''' table that point at this payee.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="PayeeID", Storage:="_PR_TaxInformation", ThisKey:="Id", OtherKey:="IdPayee", DeleteRule:="NO ACTION")>  _
    Public Property PR_TaxInformation() As EntitySet(Of PR_TaxInformation)
        Get
            Return Me._PR_TaxInformation
        End Get
        Set
            ' Assign replaces the contents of the existing set instead of swapping the field. The
            ' same EntitySet instance stays in place, and its attach and detach handlers run for
            ' the items that move in and out.
            Me._PR_TaxInformation.Assign(value)
        End Set

    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        ' Fires before any field is written, which gives the tracker the chance to capture the old
        ' state.
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)

    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        ' A new argument object is created for each event because it carries the property name.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))

    End Sub

    ''' <summary>
    ''' Runs when a row is added to the set. It signals a pending change on the payee first and then
    ''' points the child's PR_TaxDepositPayeeInformation at this object.
    ''' </summary>
    Private Sub attach_PR_TaxInformation(ByVal entity As PR_TaxInformation)
        Me.SendPropertyChanging()
        entity.PR_TaxDepositPayeeInformation = Me

    End Sub

    Private Sub detach_PR_TaxInformation(ByVal entity As PR_TaxInformation)
        ' Signals a pending change on the payee before the child's reference is altered, matching
        ' the order used in attach.
        Me.SendPropertyChanging()
        ' Clearing PR_TaxDepositPayeeInformation detaches the child from this payee.
        entity.PR_TaxDepositPayeeInformation = Nothing

    End Sub

End Class

''' <summary>
''' Maps direct deposit rows. The class follows the same guarded change-notification pattern as the
''' payee but has no associations, so its constructor sets nothing up.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class PR_TaxDirectDepositInfo
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Shared across all instances for the same reason as in the payee class: no per-change
    ''' allocation and no property name on PropertyChanging.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)


    Private _Id As Long

    Private _State As String

    Private _RoutingNumber As String

    Private _AccountNumber As String

    Private _FederalTax As System.Nullable(Of Boolean)

    Private _CreateDate As System.Nullable(Of Date)

    Private _ChangedDate As System.Nullable(Of Date)

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The key is database-generated and copied back after insert, so it reads 0 until the row is
    ''' submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            If ((Me._Id = value) _
                        = false) Then
                Me.SendPropertyChanging()
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If

        End Set

    End Property

    ''' <summary>
    ''' Maps a two-character column. The setter performs no length or format check, so any string is
    ''' accepted here.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_State", DbType:="NVarChar(2)")>  _
    Public Property State() As String
        Get
            Return Me._State
        End Get
        Set
            If (String.Equals(Me._State, value) = false) Then
                Me.SendPropertyChanging()
                Me._State = value
                Me.SendPropertyChanged("State")
            End If

        End Set

    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RoutingNumber", DbType:="NVarChar(50)")>  _
    Public Property RoutingNumber() As String
        Get
            Return Me._RoutingNumber
        End Get
        Set
            If (String.Equals(Me._RoutingNumber, value) = false) Then
                Me.SendPropertyChanging()
                Me._RoutingNumber = value
                Me.SendPropertyChanged("RoutingNumber")
            End If

        End Set

    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountNumber", DbType:="NVarChar(50)")>  _
    Public Property AccountNumber() As String
        Get
            Return Me._AccountNumber
        End Get
        Set
            If (String.Equals(Me._AccountNumber, value) = false) Then
                Me.SendPropertyChanging()
                Me._AccountNumber = value
                Me.SendPropertyChanged("AccountNumber")
            End If

        End Set

    End Property

    ''' <summary>
    ''' Three states are possible: Nothing, True and False. The Equals guard treats Nothing as
    ''' different from False, so moving between them raises events.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FederalTax", DbType:="Bit")>  _
    Public Property FederalTax() As System.Nullable(Of Boolean)
        Get
            Return Me._FederalTax
        End Get
        Set
            If (Me._FederalTax.Equals(value) = false) Then
                Me.SendPropertyChanging()
                Me._FederalTax = value
                Me.SendPropertyChanged("FederalTax")
            End If

        End Set

    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set
            ' The guard works as in the payee class: Nothing equals only Nothing, and dates
            ' compare including their time part.
            If (Me._CreateDate.Equals(value) = false) Then
                Me.SendPropertyChanging()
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
                Me.SendPropertyChanging()
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If

        End Set

    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)

    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))

    End Sub

End Class
