' Maps a time card row to a LINQ to SQL table, with one property per column and change events that
' let a DataContext track edits. Each column setter compares the new value with the stored one and
' only on a difference raises PropertyChanging before storing and PropertyChanged after. The
' employee link lives in an EntityRef whose setter keeps both sides in step: it takes this card
' out of the old employee's PR_TimeCard collection, adds it to the new one and copies the
' employee's Id into EmployeeID. The details collection is an EntitySet whose attach and detach
' callbacks set or clear each detail's PR_TimeCard.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


Namespace WindowsApplication_1099
<Table()>
Public Class PR_TimeCard
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared instance with an empty property name serves every PropertyChanging event, so
    ''' listeners learn that the card is changing but not which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _Id As Long

    Private _TimeCardDaily As System.Nullable(Of Boolean)

    Private _MaxOTHours As System.Nullable(Of Short)

    Private _MaxDTHours As System.Nullable(Of Short)

    Private _EmployeeID As System.Nullable(Of Long)

    Private _CreateDate As System.Nullable(Of Date)

    Private _ChangedDate As System.Nullable(Of Date)

    Private _PR_EmployeeInfo As EntityRef(Of PR_EmployeeInfo)

    Private _PR_TimeCardDetails As EntitySet(Of PR_TimeCardDetails)

    ''' <summary>
    ''' Both association holders must exist before any property is used; the EntitySet gets the
    ''' attach and detach callbacks so that adding or removing a detail also updates that detail's
    ''' PR_TimeCard.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me._PR_EmployeeInfo = New EntityRef(Of PR_EmployeeInfo)
        Me._PR_TimeCardDetails = New EntitySet(Of PR_TimeCardDetails)(AddressOf Me.attach_PR_TimeCardDetails, AddressOf Me.detach_PR_TimeCardDetails)

    End Sub

    ''' <summary>
    ''' The database fills this identity column and the value is read back after insert, so an Id
    ''' set before submitting is replaced by the generated one.
    ''' </summary>
    <Column(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Long)
            If ((Me._Id = value) = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Column(Storage:="_TimeCardDaily", DbType:="Bit")>
    Public Property TimeCardDaily() As System.Nullable(Of Boolean)
        Get
            Return Me._TimeCardDaily
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            ' Nullable Equals treats two empty values as equal, so assigning Nothing to an already
            ' empty column raises no events and records no change.
            If (Me._TimeCardDaily.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._TimeCardDaily = value
                Me.SendPropertyChanged("TimeCardDaily")
            End If
        End Set
    End Property

    <Column(Storage:="_MaxOTHours", DbType:="SmallInt")>
    Public Property MaxOTHours() As System.Nullable(Of Short)
        Get
            Return Me._MaxOTHours
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            If (Me._MaxOTHours.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._MaxOTHours = value
                Me.SendPropertyChanged("MaxOTHours")
            End If
        End Set
    End Property

    <Column(Storage:="_MaxDTHours", DbType:="SmallInt")>
    Public Property MaxDTHours() As System.Nullable(Of Short)
        Get
            Return Me._MaxDTHours
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            If (Me._MaxDTHours.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._MaxDTHours = value
                Me.SendPropertyChanged("MaxDTHours")
            End If
        End Set
    End Property

    <Column(Storage:="_EmployeeID", DbType:="BigInt")>
    Public Property EmployeeID() As System.Nullable(Of Long)
        Get
            Return Me._EmployeeID
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            ' Once the employee reference has been loaded or assigned, a direct key change would
            ' disagree with it, so the setter throws ForeignKeyReferenceAlreadyHasValueException;
            ' change PR_EmployeeInfo instead.
            If (Me._EmployeeID.Equals(value) = false) Then
                If (Me._PR_EmployeeInfo.HasLoadedOrAssignedValue OrElse Me._PR_EmployeeInfo.HasLoadedOrAssignedValue OrElse Me._PR_EmployeeInfo.HasLoadedOrAssignedValue OrElse Me._PR_EmployeeInfo.HasLoadedOrAssignedValue) Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._EmployeeID = value
                Me.SendPropertyChanged("EmployeeID")
            End If
        End Set
    End Property

    <Column(Storage:="_CreateDate", DbType:="DateTime")>
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._CreateDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property

    <Column(Storage:="_ChangedDate", DbType:="DateTime")>
    Public Property ChangedDate() As System.Nullable(Of Date)
        Get
            Return Me._ChangedDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._ChangedDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsForeignKey marks this side as the one holding the key: EmployeeID here matches Id on the
    ''' employee.
    ''' </summary>
    <Association(Name:="EmpID", Storage:="_PR_EmployeeInfo", ThisKey:="EmployeeID,EmployeeID,EmployeeID,EmployeeID", OtherKey:="Id,Id,Id,Id", IsForeignKey:=true)>
    Public Property PR_EmployeeInfo() As PR_EmployeeInfo
        Get
            Return Me._PR_EmployeeInfo.Entity
        End Get
        Set(ByVal value As PR_EmployeeInfo)
            Dim previousValue As PR_EmployeeInfo = Me._PR_EmployeeInfo.Entity
            ' The second test lets the first assignment through even when the value equals the
            ' current Nothing, so setting Nothing on a never-loaded reference still marks it as
            ' assigned.
            If ((Object.Equals(previousValue, value) = false) OrElse (Me._PR_EmployeeInfo.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                ' Entity is cleared before the removal, so if removing from the old employee's
                ' collection sets this card's PR_TimeCard back to Nothing, the test above sees no
                ' change and the setter does not run again.
                If (Not (previousValue) Is Nothing) Then
                    Me._PR_EmployeeInfo.Entity = Nothing
                    previousValue.PR_TimeCard.Remove(Me)
                End If
                Me._PR_EmployeeInfo.Entity = value
                If (Not (value) Is Nothing) Then
                    ' The key is written to the field, not the property, so the exception check in
                    ' EmployeeID is bypassed and no EmployeeID event fires; assigning an employee
                    ' whose Id is 42 leaves EmployeeID at 42.
                    value.PR_TimeCard.Add(Me)
                    Me._EmployeeID = CType(value.Id,Long)
                    Me._EmployeeID = CType(value.Id,Long)
                    Me._EmployeeID = CType(value.Id,Long)
                    Me._EmployeeID = CType(value.Id,Long)
                Else
                    ' With no employee the key becomes empty as well, keeping EmployeeID and the
                    ' reference in agreement.
                    Me._EmployeeID = CType(Nothing,System.Nullable(Of Long))
                    Me._EmployeeID = CType(Nothing,System.Nullable(Of Long))
                    Me._EmployeeID = CType(Nothing,System.Nullable(Of Long))
                    Me._EmployeeID = CType(Nothing,System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("PR_EmployeeInfo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Details are matched by their PostID equalling this card's Id.
    ''' </summary>
    <Association(Name:="TimeCardID", Storage:="_PR_TimeCardDetails", ThisKey:="Id", OtherKey:="PostID", DeleteRule:="NO ACTION")>
    Public Property PR_TimeCardDetails() As EntitySet(Of PR_TimeCardDetails)
        Get
            Return Me._PR_TimeCardDetails
        End Get
        Set(ByVal value As EntitySet(Of PR_TimeCardDetails))
            ' Assign replaces the contents of the existing set instead of swapping the instance,
            ' so the callbacks registered in the constructor stay in force.
            Me._PR_TimeCardDetails.Assign(value)
        End Set
    End Property
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Overridable so a subclass can add behaviour around the notification; PropertyChangingEvent
    ''' is the hidden field behind the PropertyChanging event.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing) _
            = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' A fresh args object carries the changed property's name, unlike the shared one used for
    ''' PropertyChanging.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing) _
            = true) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    ''' <summary>
    ''' Called by the EntitySet when a detail is added; this card is reported as changing first,
    ''' then the detail's back reference is pointed at it.
    ''' </summary>
    Private Sub attach_PR_TimeCardDetails(ByVal entity As PR_TimeCardDetails)
        Me.SendPropertyChanging()
        entity.PR_TimeCard = Me
    End Sub

    ''' <summary>
    ''' Called by the EntitySet when a detail is removed; the detail's back reference is cleared so
    ''' it no longer points at this card.
    ''' </summary>
    Private Sub detach_PR_TimeCardDetails(ByVal entity As PR_TimeCardDetails)
        Me.SendPropertyChanging()
        entity.PR_TimeCard = Nothing
    End Sub

End Class
End Namespace
