' Maps a row holding a two-character state code, three nullable text fields of up to 20
' characters, a database-generated key and two timestamps to an object LINQ to SQL can query,
' insert and track. Each setter compares old and new values and, on a change, calls its Changing
' hook, raises PropertyChanging, stores the field, raises PropertyChanged and calls its Changed
' hook. Because the Column attributes give the private fields as Storage, rows loaded by LINQ to
' SQL bypass the setters entirely. The text properties compare with String.Equals and the dates
' with Nullable Equals, which decides when the events fire.
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

<Table()>
Partial Public Class PR_StateID
    Implements INotifyPropertyChanging, INotifyPropertyChanged

#Region "Private Fields"
    ''' <summary>
    ''' Shared across all instances and reused for every PropertyChanging event. With an empty
    ''' property name a listener can only tell that a change is coming, which is enough for the
    ''' change tracker to snapshot the original values.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    ''' <summary>
    ''' Its NVarChar(20) column allows NULL, so Nothing is a legal stored value.
    ''' </summary>
    Private _SWTID As String

    Private _SUIID As String

    ''' <summary>
    ''' Starts as Nothing even though its column is NOT NULL, so a new object needs StateCode
    ''' assigned before it is inserted.
    ''' </summary>
    Private _StateCode As String

    Private _Id As Long

    Private _CreateDate As System.Nullable(Of Date)

    Private _ChangedDate As System.Nullable(Of Date)

    Private _AuxNumber As String


#End Region

#Region "Extensibility Method Definitions"
    Partial Private Sub OnLoaded()
    End Sub

    Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
    End Sub

    Partial Private Sub OnCreated()
    End Sub

    Partial Private Sub OnSWTIDChanging(value As String)
    End Sub

    Partial Private Sub OnSWTIDChanged()
    End Sub

    Partial Private Sub OnSUIIDChanging(value As String)
    End Sub

    Partial Private Sub OnSUIIDChanged()
    End Sub

    Partial Private Sub OnStateCodeChanging(value As String)
    End Sub

    Partial Private Sub OnStateCodeChanged()
    End Sub

    Partial Private Sub OnIdChanging(value As Long)
    End Sub

    Partial Private Sub OnIdChanged()
    End Sub

    Partial Private Sub OnCreateDateChanging(value As System.Nullable(Of Date))
    End Sub

    Partial Private Sub OnCreateDateChanged()
    End Sub

    Partial Private Sub OnChangedDateChanging(value As System.Nullable(Of Date))
    End Sub

    Partial Private Sub OnChangedDateChanged()
    End Sub

    Partial Private Sub OnAuxNumberChanging(value As String)
    End Sub

    Partial Private Sub OnAuxNumberChanged()
    End Sub

#End Region

#Region "Constructors"
    ''' <summary>
    ''' Only the OnCreated hook runs here; no field is given a default value.
    ''' </summary>
    Public Sub New()
        OnCreated()
    End Sub

#End Region

#Region "Public Properties"
    <Column(Storage:="_SWTID", DbType:="NVarChar(20)")>
    Public Property SWTID() As String
        Get
            Return Me._SWTID
        End Get
        Set(value As String)
            ' String.Equals is ordinal and case-sensitive and accepts Nothing on either side. "ab"
            ' over "AB" fires the events, Nothing over Nothing does not, and "x" over Nothing
            ' does.
            If (String.Equals(Me._SWTID, value) = False) Then
                Me.OnSWTIDChanging(value)
                Me.SendPropertyChanging()
                Me._SWTID = value
                Me.SendPropertyChanged("SWTID")
                Me.OnSWTIDChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_SUIID", DbType:="NVarChar(20)")>
    Public Property SUIID() As String
        Get
            Return Me._SUIID
        End Get
        Set(value As String)
            If (String.Equals(Me._SUIID, value) = False) Then
                Me.OnSUIIDChanging(value)
                Me.SendPropertyChanging()
                Me._SUIID = value
                Me.SendPropertyChanged("SUIID")
                Me.OnSUIIDChanged()
            End If
        End Set
    End Property

    ''' <summary>
    ''' CanBeNull is False only on this column, and its width is two characters. The setter itself
    ''' checks neither the length nor Nothing.
    ''' </summary>
    <Column(Storage:="_StateCode", DbType:="NVarChar(2) NOT NULL", CanBeNull:=False)>
    Public Property StateCode() As String
        Get
            Return Me._StateCode
        End Get
        Set(value As String)
            If (String.Equals(Me._StateCode, value) = False) Then
                Me.OnStateCodeChanging(value)
                Me.SendPropertyChanging()
                Me._StateCode = value
                Me.SendPropertyChanged("StateCode")
                Me.OnStateCodeChanged()
            End If
        End Set
    End Property

    ''' <summary>
    ''' LINQ to SQL omits this database-generated key from INSERT and, because of AutoSync.OnInsert,
    ''' copies the new value into _Id afterward. Until then it is 0.
    ''' </summary>
    <Column(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set(value As Long)
            ' Reassigning the current key raises no events.
            If ((Me._Id = value) = False) Then
                Me.OnIdChanging(value)
                Me.SendPropertyChanging()
                Me._Id = value
                Me.SendPropertyChanged("Id")
                Me.OnIdChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_CreateDate", DbType:="DateTime")>
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set(value As System.Nullable(Of Date))
            ' Nothing over Nothing counts as no change, while any difference in date or time, even
            ' one tick, counts as a change.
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

    ''' <summary>
    ''' Uses the same nullable 20-character text mapping and the same change sequence as SWTID and
    ''' SUIID.
    ''' </summary>
    <Column(Storage:="_AuxNumber", DbType:="NVarChar(20)")>
    Public Property AuxNumber() As String
        Get
            Return Me._AuxNumber
        End Get
        Set(value As String)
            If (String.Equals(Me._AuxNumber, value) = False) Then
                Me.OnAuxNumberChanging(value)
                Me.SendPropertyChanging()
                Me._AuxNumber = value
                Me.SendPropertyChanged("AuxNumber")
                Me.OnAuxNumberChanged()
            End If
        End Set
    End Property

#End Region

#Region "Public Events"
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

#End Region

#Region "Protected Methods"
    ''' <summary>
    ''' All seven setters call this before writing their field. Overridable lets a derived class add
    ''' behaviour around the event.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    ''' <summary>
    ''' Called after the field is written, so handlers that read the property see the new value.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(propertyName As [String])
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

#End Region

End Class
