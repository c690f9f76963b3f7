' Holds one row of a LINQ to SQL mapped table of hour settings: daily and weekly overtime and
' doubletime values, a total hours-in-year figure, an OvertimeTypeCalculation code, an identity
' primary key and two timestamps. Each setter ignores a value equal to the current one; otherwise
' it raises PropertyChanging, stores into the private field and raises PropertyChanged with the
' property name. Both raise helpers check the event's delegate first, so with no subscribers a
' setter only assigns. Because columns name their Storage fields, LINQ to SQL fills the fields
' directly and bypasses the setters when loading rows.
Namespace WindowsApplication_1099
''' <summary>
''' With no Name given, the mapped table name is taken from the class name.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()>
Public Class PR_Setup
    Implements System.ComponentModel.INotifyPropertyChanging
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Shared by every instance and every setter; the changing notification names no property, so
    ''' listeners learn only that some column is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' SmallInt in the database and Short here, so each hour value lies between -32768 and 32767 or
    ''' is Nothing.
    ''' </summary>
    Private _DailyHoursOvertime As System.Nullable(Of Short)
    Private _DailyHoursDoubletime As System.Nullable(Of Short)
    Private _WeeklyHoursOvertime As System.Nullable(Of Short)
    Private _WeeklyHoursDoubletime As System.Nullable(Of Short)
    Private _Id As Long
    Private _TotalHoursInYear As System.Nullable(Of Integer)
    Private _OvertimeTypeCalculation As System.Nullable(Of Short)
    Private _CreateDate As System.Nullable(Of DateTime)
    Private _ChangedDate As System.Nullable(Of DateTime)

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DailyHoursOvertime", DbType:="SmallInt")>
    Public Property DailyHoursOvertime() As System.Nullable(Of Short)
        Get
            Return Me._DailyHoursOvertime
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            ' Nullable Equals decides the no-op: Nothing over Nothing and 8 over 8 do nothing,
            ' while 8 over Nothing or Nothing over 8 raise both events.
            If (Me._DailyHoursOvertime.Equals(value) = False) Then
                ' Raised before the assignment so a listener still sees the old value.
                Me.SendPropertyChanging()
                Me._DailyHoursOvertime = value
                Me.SendPropertyChanged("DailyHoursOvertime")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DailyHoursDoubletime", DbType:="SmallInt")>
    Public Property DailyHoursDoubletime() As System.Nullable(Of Short)
        Get
            Return Me._DailyHoursDoubletime
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            If (Me._DailyHoursDoubletime.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._DailyHoursDoubletime = value
                Me.SendPropertyChanged("DailyHoursDoubletime")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WeeklyHoursOvertime", DbType:="SmallInt")>
    Public Property WeeklyHoursOvertime() As System.Nullable(Of Short)
        Get
            Return Me._WeeklyHoursOvertime
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            If (Me._WeeklyHoursOvertime.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._WeeklyHoursOvertime = value
                Me.SendPropertyChanged("WeeklyHoursOvertime")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WeeklyHoursDoubletime", DbType:="SmallInt")>
    Public Property WeeklyHoursDoubletime() As System.Nullable(Of Short)
        Get
            Return Me._WeeklyHoursDoubletime
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            If (Me._WeeklyHoursDoubletime.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._WeeklyHoursDoubletime = value
                Me.SendPropertyChanged("WeeklyHoursDoubletime")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The database assigns this BigInt identity, and AutoSync OnInsert makes LINQ to SQL write the
    ''' generated number back into _Id once the row is inserted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute([Name]:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Long)
            ' Id is not nullable, so a plain Long comparison is enough; it holds 0 until an insert
            ' assigns it.
            If (Me._Id <> value) Then
                Me.SendPropertyChanging()
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TotalHoursInYear", DbType:="Int")>
    Public Property TotalHoursInYear() As System.Nullable(Of Integer)
        Get
            Return Me._TotalHoursInYear
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            ' Int rather than SmallInt, so this value may go past 32767 where the hour columns
            ' above cannot.
            If (Me._TotalHoursInYear.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._TotalHoursInYear = value
                Me.SendPropertyChanged("TotalHoursInYear")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OvertimeTypeCalculation", DbType:="SmallInt")>
    Public Property OvertimeTypeCalculation() As System.Nullable(Of Short)
        Get
            Return Me._OvertimeTypeCalculation
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            ' Any Short is accepted; no set of allowed codes is checked here.
            If (Me._OvertimeTypeCalculation.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._OvertimeTypeCalculation = value
                Me.SendPropertyChanged("OvertimeTypeCalculation")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>
    Public Property CreateDate() As System.Nullable(Of DateTime)
        Get
            Return Me._CreateDate
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            ' DateTime equality compares ticks only, so the same instant with a different Kind
            ' counts as unchanged.
            If (Me._CreateDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>
    Public Property ChangedDate() As System.Nullable(Of DateTime)
        Get
            Return Me._ChangedDate
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            If (Me._ChangedDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property

    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the hidden delegate field VB creates for the PropertyChanging
        ' event; when it is Nothing no handler is attached and nothing is raised.
        If ((Not (Me.PropertyChangingEvent) Is Nothing)) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        ' The same guard for PropertyChanged means the args object is only allocated when a
        ' handler is listening.
        If ((Not (Me.PropertyChangedEvent) Is Nothing)) Then
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
