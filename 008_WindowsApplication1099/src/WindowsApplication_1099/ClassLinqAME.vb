' Maps two database tables onto LINQ to SQL entity classes whose properties raise change
' notifications, so a DataContext can track edits to them. Each scalar setter compares the new
' value with its stored field, and only when they differ does it raise PropertyChanging, store the
' value, then raise PropertyChanged with the property name. Each class also holds one reference to
' a parent entity through an EntityRef. Assigning that reference moves the object from the old
' parent's child member to the new parent's and copies the parent's Id into the local key field.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel
Namespace WindowsApplication_1099
''' <summary>
''' A Table attribute with no Name maps the class to a table named after the class itself.
''' </summary>
<Table()> _
Public Class PR_LocalityRateInfo
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' One shared instance with an empty property name is reused for every PropertyChanging raise,
    ''' so announcing a change allocates nothing. Listeners therefore learn that something is about
    ''' to change but not which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _Id As Long

    Private _IdLocalCode As System.Nullable(Of Long)

    Private _Year As System.Nullable(Of Integer)

    Private _Rate As System.Nullable(Of Single)

    Private _Percent As System.Nullable(Of Boolean)

    Private _CreateDate As System.Nullable(Of Date)

    Private _ChangedDate As System.Nullable(Of Date)

    ''' <summary>
    ''' Holds the parent locality code entity, which is matched to this row through IdLocalCode.
    ''' </summary>
    Private _PR_LocalityCode As EntityRef(Of PR_LocalityCode)

    Public Sub New()
        MyBase.New()
        ' Converting Nothing gives the default EntityRef, whose HasLoadedOrAssignedValue is False
        ' until a parent is loaded or assigned. That flag lets the first assignment of
        ' PR_LocalityCode run fully even when the value assigned is Nothing.
        Me._PR_LocalityCode = CType(Nothing, EntityRef(Of PR_LocalityCode))
    End Sub

    ''' <summary>
    ''' The database fills this identity key on insert, and AutoSync.OnInsert copies the generated
    ''' number back into _Id after the insert.
    ''' </summary>
    <Column(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Long)
            ' Plain equality on a non-nullable Long, so assigning the current value raises no
            ' events at all.
            If ((Me._Id = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Column(Name:="idLocalCode", Storage:="_IdLocalCode", DbType:="BigInt")> _
    Public Property IdLocalCode() As System.Nullable(Of Long)
        Get
            Return Me._IdLocalCode
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            ' Nullable Equals treats two empty values as equal and an empty value against a number
            ' as different. Assigning Nothing over Nothing is silent, while going from Nothing to
            ' 5 raises both events.
            If (Me._IdLocalCode.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._IdLocalCode = value
                Me.SendPropertyChanged("IdLocalCode")
            End If
        End Set
    End Property

    ''' <summary>
    ''' With no Name given, the column name is taken from the property, Year.
    ''' </summary>
    <Column(Storage:="_Year", DbType:="Int")> _
    Public Property Year() As System.Nullable(Of Integer)
        Get
            Return Me._Year
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._Year.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._Year = value
                Me.SendPropertyChanged("Year")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as a single-precision Real, so the value read back is a Single, not a Double.
    ''' </summary>
    <Column(Storage:="_Rate", DbType:="Real")> _
    Public Property Rate() As System.Nullable(Of Single)
        Get
            Return Me._Rate
        End Get
        Set(ByVal value As System.Nullable(Of Single))
            If (Me._Rate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._Rate = value
                Me.SendPropertyChanged("Rate")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A nullable Bit column gives three states: Nothing, True and False.
    ''' </summary>
    <Column(Storage:="_Percent", DbType:="Bit")> _
    Public Property [Percent]() As System.Nullable(Of Boolean)
        Get
            Return Me._Percent
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._Percent.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._Percent = value
                Me.SendPropertyChanged("Percent")
            End If
        End Set
    End Property

    <Column(Storage:="_CreateDate", DbType:="DateTime")> _
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._CreateDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property

    <Column(Storage:="_ChangedDate", DbType:="DateTime")> _
    Public Property ChangedDate() As System.Nullable(Of Date)
        Get
            Return Me._ChangedDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._ChangedDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsForeignKey marks this side as the one holding the key: IdLocalCode here points at Id on
    ''' PR_LocalityCode.
    ''' </summary>
    <Association(Name:="LocalInformationID", Storage:="_PR_LocalityCode", ThisKey:="IdLocalCode", OtherKey:="Id", IsForeignKey:=True)> _
    Public Property PR_LocalityCode() As PR_LocalityCode
        Get
            Return Me._PR_LocalityCode.Entity
        End Get
        Set(ByVal value As PR_LocalityCode)
            Dim previousValue As PR_LocalityCode = Me._PR_LocalityCode.Entity
            ' The body runs when the parent really changes, or on the first assignment after
            ' construction even if the value is unchanged, because nothing has been loaded or
            ' assigned yet.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._PR_LocalityCode.HasLoadedOrAssignedValue = False)) Then
                ' PropertyChanging is raised before any field is touched, so a listener still sees
                ' the old values.
                Me.SendPropertyChanging()
                If ((previousValue Is Nothing) _
                            = False) Then
                    ' The reference is cleared before removing this row from the old parent. If
                    ' the removal leads back into this setter with Nothing, it finds the values
                    ' already equal and the flag set, so it stops.
                    Me._PR_LocalityCode.Entity = Nothing
                    previousValue.PR_LocalityRateInfo.Remove(Me)
                End If
                Me._PR_LocalityCode.Entity = value
                If ((value Is Nothing) _
                            = False) Then
                    ' After joining the new parent's collection, the key is written to the backing
                    ' field directly. This skips the IdLocalCode setter, so only a PR_LocalityCode
                    ' change is announced. For example, assigning a code whose Id is 7 leaves
                    ' IdLocalCode at 7.
                    value.PR_LocalityRateInfo.Add(Me)
                    Me._IdLocalCode = value.Id
                Else
                    ' Detaching from any parent also empties the foreign key, so the row no longer
                    ' refers to a locality code.
                    Me._IdLocalCode = Nothing
                End If
                Me.SendPropertyChanged("PR_LocalityCode")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Overridable so a subclass can change how it announces changes. It is called before every
    ''' field write so a tracker can record the original value.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing) _
                    = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If

    End Sub

    ''' <summary>
    ''' A new args object carries the property name, unlike the shared empty args used for
    ''' PropertyChanging.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing) _
                    = False) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If

    End Sub

End Class
''' <summary>
''' Same change-notifying pattern as PR_LocalityRateInfo, for a row that points at a PR_Descriptions
''' entry through IdDescription.
''' </summary>
<Table()> _
Public Class PR_MiscDeduction
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Foreign key to PR_Descriptions.Id. It is kept in step with the PR_Descriptions property
    ''' whenever that property is assigned.
    ''' </summary>
    Private _IdDescription As System.Nullable(Of Long)

    Private _Id As Long

    Private _CreateDate As System.Nullable(Of Date)

    Private _ChangedDate As System.Nullable(Of Date)

    Private _PR_Descriptions As EntityRef(Of PR_Descriptions)

    Public Sub New()
        MyBase.New()
        ' The default EntityRef starts with HasLoadedOrAssignedValue False, so the first
        ' PR_Descriptions assignment always takes effect.
        Me._PR_Descriptions = CType(Nothing, EntityRef(Of PR_Descriptions))
    End Sub

    <Column(Name:="idDescription", Storage:="_IdDescription", DbType:="BigInt")> _
    Public Property IdDescription() As System.Nullable(Of Long)
        Get
            Return Me._IdDescription
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            If (Me._IdDescription.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._IdDescription = value
                Me.SendPropertyChanged("IdDescription")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A database-generated identity key, copied back after insert. Setting it to its current value
    ''' raises no events.
    ''' </summary>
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

    <Column(Storage:="_CreateDate", DbType:="DateTime")> _
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._CreateDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property

    <Column(Storage:="_ChangedDate", DbType:="DateTime")> _
    Public Property ChangedDate() As System.Nullable(Of Date)
        Get
            Return Me._ChangedDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._ChangedDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property

    <Association(Name:="DescriptionID", Storage:="_PR_Descriptions", ThisKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", OtherKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", IsForeignKey:=True)> _
    Public Property PR_Descriptions() As PR_Descriptions
        Get
            Return Me._PR_Descriptions.Entity
        End Get
        Set(ByVal value As PR_Descriptions)
            Dim previousValue As PR_Descriptions = Me._PR_Descriptions.Entity
            ' Runs on a real change of parent, or on the first assignment while nothing is loaded
            ' or assigned.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._PR_Descriptions.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If ((previousValue Is Nothing) _
                            = False) Then
                    ' The reference is cleared before removing this row from the old parent's
                    ' PR_MiscDeduction member, so a re-entrant assignment of Nothing finds nothing
                    ' to change.
                    Me._PR_Descriptions.Entity = Nothing
                    previousValue.PR_MiscDeduction.Remove(Me)
                End If
                Me._PR_Descriptions.Entity = value
                If ((value Is Nothing) _
                            = False) Then
                    ' After joining the new parent's member, IdDescription takes the parent's Id
                    ' through the field, not the setter, so no IdDescription notification is
                    ' raised.
                    value.PR_MiscDeduction.Add(Me)
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                Else
                    ' With no parent, IdDescription ends up Nothing.
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                End If
                ' Only the association name is reported as changed, even though the key field
                ' changed too.
                Me.SendPropertyChanged("PR_Descriptions")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raised before each write with the shared empty args, matching the first class.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing) _
                    = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If

    End Sub

    ''' <summary>
    ''' Called after each write, with the name of the property that changed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing) _
                    = False) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If

    End Sub

End Class
End Namespace
