' Maps one row of a database table to an object that LINQ to SQL can query, insert and track. The
' row holds daily and weekly overtime and doubletime hour values, a yearly hour total, a
' calculation type code, a database-generated key and two timestamps. Each setter runs the same
' steps when the value really changes: its Changing hook, PropertyChanging through
' SendPropertyChanging, the field write, PropertyChanged through SendPropertyChanged with the
' property name, then its Changed hook. The Column attributes name the private fields as Storage,
' so rows loaded by LINQ to SQL fill those fields directly and skip every hook and event. The
' partial hooks, OnLoaded and OnValidate among them, do nothing unless another part of this
' partial class implements them.
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

<Table()>
Partial Public Class PR_Setup
    Implements INotifyPropertyChanging, INotifyPropertyChanged

#Region "Private Fields"
    ''' <summary>
    ''' One instance is shared by every PR_Setup object and reused for each PropertyChanging event.
    ''' Its property name is empty, so listeners learn that some property is about to change but not
    ''' which one.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' This field and the other non-key fields are Nullable because their mapped columns lack NOT
    ''' NULL. Nothing here stands for a database NULL.
    ''' </summary>
    Private _DailyHoursOvertime As System.Nullable(Of Short)

    Private _DailyHoursDoubletime As System.Nullable(Of Short)

    Private _WeeklyHoursOvertime As System.Nullable(Of Short)

    Private _WeeklyHoursDoubletime As System.Nullable(Of Short)

    ''' <summary>
    ''' Stays 0 on a new object until the row is inserted and the database supplies the key.
    ''' </summary>
    Private _Id As Long

    Private _TotalHoursInYear As System.Nullable(Of Integer)

    Private _OvertimeTypeCalculation As System.Nullable(Of Short)

    Private _CreateDate As System.Nullable(Of Date)

    Private _ChangedDate As System.Nullable(Of Date)

#End Region

#Region "Extensibility Method Definitions"
    Partial Private Sub OnLoaded()
    End Sub

    Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
    End Sub

    Partial Private Sub OnCreated()
    End Sub

    Partial Private Sub OnDailyHoursOvertimeChanging(value As System.Nullable(Of Short))
    End Sub

    Partial Private Sub OnDailyHoursOvertimeChanged()
    End Sub

    Partial Private Sub OnDailyHoursDoubletimeChanging(value As System.Nullable(Of Short))
    End Sub

    Partial Private Sub OnDailyHoursDoubletimeChanged()
    End Sub

    Partial Private Sub OnWeeklyHoursOvertimeChanging(value As System.Nullable(Of Short))
    End Sub

    Partial Private Sub OnWeeklyHoursOvertimeChanged()
    End Sub

    Partial Private Sub OnWeeklyHoursDoubletimeChanging(value As System.Nullable(Of Short))
    End Sub

    Partial Private Sub OnWeeklyHoursDoubletimeChanged()
    End Sub

    Partial Private Sub OnIdChanging(value As Long)
    End Sub

    Partial Private Sub OnIdChanged()
    End Sub

    Partial Private Sub OnTotalHoursInYearChanging(value As System.Nullable(Of Integer))
    End Sub

    Partial Private Sub OnTotalHoursInYearChanged()
    End Sub

    Partial Private Sub OnOvertimeTypeCalculationChanging(value As System.Nullable(Of Short))
    End Sub

    Partial Private Sub OnOvertimeTypeCalculationChanged()
    End Sub

    Partial Private Sub OnCreateDateChanging(value As System.Nullable(Of Date))
    End Sub

    Partial Private Sub OnCreateDateChanged()
    End Sub

    Partial Private Sub OnChangedDateChanging(value As System.Nullable(Of Date))
    End Sub

    Partial Private Sub OnChangedDateChanged()
    End Sub

#End Region

#Region "Constructors"
    ''' <summary>
    ''' The constructor only runs the OnCreated hook. That hook runs for objects built in code and
    ''' also for objects LINQ to SQL materializes from query results, before their fields are
    ''' filled.
    ''' </summary>
    Public Sub New()
        OnCreated()
    End Sub

#End Region

#Region "Public Properties"
    ''' <summary>
    ''' SmallInt matches the Short type, so every hour value here must fit in -32768 to 32767.
    ''' </summary>
    <Column(Storage:="_DailyHoursOvertime", DbType:="SmallInt")>
    Public Property DailyHoursOvertime() As System.Nullable(Of Short)
        Get
            Return Me._DailyHoursOvertime
        End Get
        Set(value As System.Nullable(Of Short))
            ' Nullable Equals treats two Nothing values as equal. Clearing an already empty field,
            ' or assigning 8 when 8 is stored, raises no events, while going from Nothing to 8 or
            ' from 8 to 10 runs the full sequence.
            If (Me._DailyHoursOvertime.Equals(value) = False) Then
                ' The Changing hook receives the incoming value while the field still holds the
                ' old one, so an implementation can compare the two.
                Me.OnDailyHoursOvertimeChanging(value)
                ' LINQ to SQL's change tracker uses this event to copy the entity's original
                ' values before the first edit. It must therefore be raised before the field is
                ' written, or the saved original would already hold the new value.
                Me.SendPropertyChanging()
                Me._DailyHoursOvertime = value
                ' The name string must match the property name exactly, because data-binding
                ' listeners look the property up by it.
                Me.SendPropertyChanged("DailyHoursOvertime")
                Me.OnDailyHoursOvertimeChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_DailyHoursDoubletime", DbType:="SmallInt")>
    Public Property DailyHoursDoubletime() As System.Nullable(Of Short)
        Get
            Return Me._DailyHoursDoubletime
        End Get
        Set(value As System.Nullable(Of Short))
            If (Me._DailyHoursDoubletime.Equals(value) = False) Then
                Me.OnDailyHoursDoubletimeChanging(value)
                Me.SendPropertyChanging()
                Me._DailyHoursDoubletime = value
                Me.SendPropertyChanged("DailyHoursDoubletime")
                Me.OnDailyHoursDoubletimeChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_WeeklyHoursOvertime", DbType:="SmallInt")>
    Public Property WeeklyHoursOvertime() As System.Nullable(Of Short)
        Get
            Return Me._WeeklyHoursOvertime
        End Get
        Set(value As System.Nullable(Of Short))
            If (Me._WeeklyHoursOvertime.Equals(value) = False) Then
                Me.OnWeeklyHoursOvertimeChanging(value)
                Me.SendPropertyChanging()
                Me._WeeklyHoursOvertime = value
                Me.SendPropertyChanged("WeeklyHoursOvertime")
                Me.OnWeeklyHoursOvertimeChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_WeeklyHoursDoubletime", DbType:="SmallInt")>
    Public Property WeeklyHoursDoubletime() As System.Nullable(Of Short)
        Get
            Return Me._WeeklyHoursDoubletime
        End Get
        Set(value As System.Nullable(Of Short))
            If (Me._WeeklyHoursDoubletime.Equals(value) = False) Then
                Me.OnWeeklyHoursDoubletimeChanging(value)
                Me.SendPropertyChanging()
                Me._WeeklyHoursDoubletime = value
                Me.SendPropertyChanged("WeeklyHoursDoubletime")
                Me.OnWeeklyHoursDoubletimeChanged()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to the column id. IsDbGenerated makes LINQ to SQL leave this value out of INSERT
    ''' statements, and AutoSync.OnInsert makes it read the generated key back into _Id after the
    ''' insert.
    ''' </summary>
    <Column(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set(value As Long)
            ' Plain Long comparison needs no Nullable handling: assigning 5 over 5 raises nothing.
            If ((Me._Id = value) = False) Then
                Me.OnIdChanging(value)
                Me.SendPropertyChanging()
                Me._Id = value
                Me.SendPropertyChanged("Id")
                Me.OnIdChanged()
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the only Int column here; the SmallInt columns map to Short.
    ''' </summary>
    <Column(Storage:="_TotalHoursInYear", DbType:="Int")>
    Public Property TotalHoursInYear() As System.Nullable(Of Integer)
        Get
            Return Me._TotalHoursInYear
        End Get
        Set(value As System.Nullable(Of Integer))
            If (Me._TotalHoursInYear.Equals(value) = False) Then
                Me.OnTotalHoursInYearChanging(value)
                Me.SendPropertyChanging()
                Me._TotalHoursInYear = value
                Me.SendPropertyChanged("TotalHoursInYear")
                Me.OnTotalHoursInYearChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_OvertimeTypeCalculation", DbType:="SmallInt")>
    Public Property OvertimeTypeCalculation() As System.Nullable(Of Short)
        Get
            Return Me._OvertimeTypeCalculation
        End Get
        Set(value As System.Nullable(Of Short))
            If (Me._OvertimeTypeCalculation.Equals(value) = False) Then
                Me.OnOvertimeTypeCalculationChanging(value)
                Me.SendPropertyChanging()
                Me._OvertimeTypeCalculation = value
                Me.SendPropertyChanged("OvertimeTypeCalculation")
                Me.OnOvertimeTypeCalculationChanged()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing in this class sets CreateDate or ChangedDate on its own; they change only when
    ''' assigned.
    ''' </summary>
    <Column(Storage:="_CreateDate", DbType:="DateTime")>
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set(value As System.Nullable(Of Date))
            If (Me._CreateDate.Equals(value) = False) Then
                Me.OnCreateDateChanging(value)
                Me.SendPropertyChanging()
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
                Me.OnCreateDateChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_ChangedDate", DbType:="DateTime")>
    Public Property ChangedDate() As System.Nullable(Of Date)
        Get
            Return Me._ChangedDate
        End Get
        Set(value As System.Nullable(Of Date))
            If (Me._ChangedDate.Equals(value) = False) Then
                Me.OnChangedDateChanging(value)
                Me.SendPropertyChanging()
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
                Me.OnChangedDateChanged()
            End If
        End Set
    End Property

#End Region

#Region "Public Events"
    ''' <summary>
    ''' Raising either event with no handler attached does nothing, so the setters work the same
    ''' with or without listeners.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

#End Region

#Region "Protected Methods"
    ''' <summary>
    ''' Overridable so a derived class can intercept change notifications; every setter routes
    ''' through this method and SendPropertyChanged.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    ''' <summary>
    ''' A new argument object is built per call because it carries the property name, unlike the
    ''' shared empty one used for PropertyChanging.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(propertyName As [String])
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

#End Region

End Class
