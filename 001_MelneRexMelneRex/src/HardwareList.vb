' Maps each hardware row to a LINQ to SQL entity with a database-generated Id and a nullable
' UsedID that refers to a CustomerUserList row. Column setters raise PropertyChanging before a
' real change and PropertyChanged after it, for the data context's change tracking. The
' CustomerUserList property keeps three things in step: the EntityRef, the parent's HardwareList
' set and the UsedID key. That parent set calls back into the same setter when items are added or
' removed, so the order of steps in the setter is what stops the two sides from calling each other
' forever.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel


<Table()>
Public Class HardwareList
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _Id As Long

    Private _HardwareID As String

    Private _Active As Boolean

    Private _CustomerKey As String

    Private _CustomerLicense As String

    Private _RegisterDate As System.Nullable(Of Date)

    Private _UsedID As System.Nullable(Of Long)

    Private _CustomerUserList As EntityRef(Of CustomerUserList)

    Public Sub New()
        MyBase.New()
        ' A new EntityRef holds no entity, and HasLoadedOrAssignedValue stays False until a value
        ' is loaded or assigned.
        Me._CustomerUserList = New EntityRef(Of CustomerUserList)()
    End Sub

    <Column(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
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

    <Column(Storage:="_HardwareID", DbType:="NVarChar(30)")> _
    Public Property HardwareID() As String
        Get
            Return Me._HardwareID
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._HardwareID, value) = False) Then
                Me.SendPropertyChanging()
                Me._HardwareID = value
                Me.SendPropertyChanged("HardwareID")
            End If
        End Set
    End Property

    <Column(Storage:="_Active", DbType:="Bit NOT NULL")> _
    Public Property Active() As Boolean
        Get
            Return Me._Active
        End Get
        Set(ByVal value As Boolean)
            ' Active is a plain Boolean, so a new entity starts as False, which fits the NOT NULL
            ' bit column.
            If ((Me._Active = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._Active = value
                Me.SendPropertyChanged("Active")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The mapping declares the column NOT NULL, but the setter itself accepts Nothing without any
    ''' check.
    ''' </summary>
    <Column(Storage:="_CustomerKey", DbType:="NVarChar(10) NOT NULL", CanBeNull:=False)> _
    Public Property CustomerKey() As String
        Get
            Return Me._CustomerKey
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CustomerKey, value) = False) Then
                Me.SendPropertyChanging()
                Me._CustomerKey = value
                Me.SendPropertyChanged("CustomerKey")
            End If
        End Set
    End Property

    <Column(Storage:="_CustomerLicense", DbType:="NVarChar(30)")> _
    Public Property CustomerLicense() As String
        Get
            Return Me._CustomerLicense
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CustomerLicense, value) = False) Then
                Me.SendPropertyChanging()
                Me._CustomerLicense = value
                Me.SendPropertyChanged("CustomerLicense")
            End If
        End Set
    End Property

    <Column(Storage:="_RegisterDate", DbType:="DateTime")> _
    Public Property RegisterDate() As System.Nullable(Of Date)
        Get
            Return Me._RegisterDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._RegisterDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._RegisterDate = value
                Me.SendPropertyChanged("RegisterDate")
            End If
        End Set
    End Property

    <Column(Storage:="_UsedID", DbType:="BigInt")> _
    Public Property UsedID() As System.Nullable(Of Long)
        Get
            Return Me._UsedID
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            ' Assigning UsedID directly changes only the key and leaves the loaded
            ' CustomerUserList reference unchanged.
            If (Me._UsedID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._UsedID = value
                Me.SendPropertyChanged("UsedID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' ThisKey and OtherKey pair UsedID with the user's Id, and IsForeignKey marks this side as the
    ''' one that holds the key.
    ''' </summary>
    <Association(Name:="UserIDInfo", Storage:="_CustomerUserList", ThisKey:="UsedID,UsedID", OtherKey:="Id,Id", IsForeignKey:=True)> _
    Public Property CustomerUserList() As CustomerUserList
        Get
            Return Me._CustomerUserList.Entity
        End Get
        Set(ByVal value As CustomerUserList)
            Dim previousValue As CustomerUserList = Me._CustomerUserList.Entity
            ' The HasLoadedOrAssignedValue test lets a first assignment, even of Nothing, go
            ' through when nothing was loaded yet, because Object.Equals(Nothing, Nothing) alone
            ' would skip it.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._CustomerUserList.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If ((previousValue Is Nothing) = False) Then
                    ' The reference is cleared before Remove because Remove runs
                    ' detach_HardwareList, which sets this property to Nothing again. That nested
                    ' call then sees Nothing equal to Nothing with a value already assigned, and
                    ' returns.
                    Me._CustomerUserList.Entity = Nothing
                    previousValue.HardwareList.Remove(Me)
                End If
                ' The new entity is stored before Add because Add runs attach_HardwareList, which
                ' assigns this property again. The nested call finds that the previous value
                ' equals the new one and stops.
                Me._CustomerUserList.Entity = value
                If ((value Is Nothing) = False) Then
                    value.HardwareList.Add(Me)
                    ' The key is copied straight into the field, so for a user with Id 42 UsedID
                    ' becomes 42 and only the CustomerUserList change is raised, not a UsedID one.
                    Me._UsedID = value.Id
                Else
                    ' Clearing the parent empties the key as well, so UsedID has no value
                    ' afterwards.
                    Me._UsedID = New System.Nullable(Of Long)()
                End If
                Me.SendPropertyChanged("CustomerUserList")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        ' The empty-name arguments are shared by all instances and tell listeners only that some
        ' property is about to change.
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
