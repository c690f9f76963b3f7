' Two LINQ to SQL entity classes map their properties to database columns through attributes: one
' holds StateCode with the SWTID, SUIID and AuxNumber strings, the other holds State, Rate, Year,
' Percent and PosID. Every setter follows the same sequence. It compares the incoming value with
' the stored field, and only if they differ does it raise PropertyChanging, assign the field, then
' raise PropertyChanged with the property name. A change tracker listening to these events, such
' as a LINQ to SQL DataContext, can therefore record old values before they are overwritten and
' mark the entity dirty. Both classes use a database-generated bigint identity as their primary
' key.
Namespace WindowsApplication_1099

    ''' <summary>
    ''' The Table attribute gives no Name, so the mapped table name defaults to the class name
    ''' PR_StateID.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.Table()> _
    Public Class PR_StateID
        Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' One shared args instance with an empty property name serves every PropertyChanging raise
        ''' on every instance of this class. Listeners learn that the object is about to change but
        ''' not which property, which is enough to snapshot the whole object.
        ''' </summary>
        Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

        Private _SWTID As String

        Private _SUIID As String

        Private _StateCode As String

        ''' <summary>
        ''' Holds 0 on a newly constructed object until an insert is submitted and the generated key
        ''' is synchronised back; see the Id column mapping.
        ''' </summary>
        Private _Id As Long

        Private _CreateDate As System.Nullable(Of Date)

        Private _ChangedDate As System.Nullable(Of Date)

        Private _AuxNumber As String

        Public Sub New()
            MyBase.New()
        End Sub

        <Global.System.Data.Linq.Mapping.Column(Storage:="_SWTID", DbType:="NVarChar(20)")> _
        Public Property SWTID() As String
            Get
                Return Me._SWTID
            End Get
            Set(ByVal value As String)
                ' The shared String.Equals is ordinal and case-sensitive and accepts Nothing on
                ' either side. Setting "ab" over "AB" counts as a change, and so does setting ""
                ' over Nothing, while assigning Nothing over Nothing raises no events.
                If (String.Equals(Me._SWTID, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._SWTID = value
                    Me.SendPropertyChanged("SWTID")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.Column(Storage:="_SUIID", DbType:="NVarChar(20)")> _
        Public Property SUIID() As String
            Get
                Return Me._SUIID
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._SUIID, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._SUIID = value
                    Me.SendPropertyChanged("SUIID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' StateCode is the only column in this class declared NOT NULL with CanBeNull False. The
        ''' setter itself still accepts Nothing and does not check the length against NVarChar(2).
        ''' </summary>
        <Global.System.Data.Linq.Mapping.Column(Storage:="_StateCode", DbType:="NVarChar(2) NOT NULL", CanBeNull:=False)> _
        Public Property StateCode() As String
            Get
                Return Me._StateCode
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._StateCode, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._StateCode = value
                    Me.SendPropertyChanged("StateCode")
                End If
            End Set
        End Property

        ''' <summary>
        ''' IsDbGenerated with AutoSync.OnInsert means the database supplies the identity value and
        ''' the mapping reads it back into _Id after the insert. The column is named lowercase id
        ''' while the property is Id.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.Column(Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, Name:="id")> _
        Public Property Id() As Long
            Get
                Return Me._Id
            End Get
            Set(ByVal value As Long)
                ' Id is a plain Long, so it is compared directly; writing the same number again
                ' raises no events.
                If ((Me._Id = value)  _
                            = False) Then
                    Me.SendPropertyChanging()
                    Me._Id = value
                    Me.SendPropertyChanged("Id")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.Column(Storage:="_CreateDate", DbType:="DateTime")> _
        Public Property CreateDate() As System.Nullable(Of Date)
            Get
                Return Me._CreateDate
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                ' Nullable(Of Date).Equals treats two Nothing values as equal and Nothing against
                ' any date as different, so clearing a date or setting an empty one raises both
                ' events. Dates compare by ticks, so the same day with a different time of day
                ' also counts as a change.
                If (Me._CreateDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._CreateDate = value
                    Me.SendPropertyChanged("CreateDate")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.Column(Storage:="_ChangedDate", DbType:="DateTime")> _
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

        <Global.System.Data.Linq.Mapping.Column(Storage:="_AuxNumber", DbType:="NVarChar(20)")> _
        Public Property AuxNumber() As String
            Get
                Return Me._AuxNumber
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._AuxNumber, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._AuxNumber = value
                    Me.SendPropertyChanged("AuxNumber")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Raised from SendPropertyChanging before any field is assigned, never after.
        ''' </summary>
        Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Overridable so a subclass can extend or replace the notification. PropertyChangingEvent
        ''' is the delegate field VB generates behind the PropertyChanging event, and testing it
        ''' skips the raise when nobody has subscribed.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanging()
            If (Not (Me.PropertyChangingEvent) Is Nothing) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub

        ''' <summary>
        ''' Allocates new args on each call because, unlike the changing notification, listeners
        ''' receive the exact property name the setter passed.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
            If (Not (Me.PropertyChangedEvent) Is Nothing) Then
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' The table name likewise defaults to PR_StateTaxes. This class repeats the notification
    ''' pattern of PR_StateID with its own copies of the event helpers rather than sharing a base
    ''' class.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.Table()> _
    Public Class PR_StateTaxes
        Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Same empty-name shared args as in PR_StateID; each class owns a separate instance.
        ''' </summary>
        Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

        Private _PosID As System.Nullable(Of Short)

        ''' <summary>
        ''' Rate maps to Real, a single-precision float, so a value such as 0.1 is stored only
        ''' approximately. Percent is a separate Bit column, and the code here does not itself
        ''' relate the two.
        ''' </summary>
        Private _Rate As System.Nullable(Of Single)

        Private _Year As System.Nullable(Of Integer)

        Private _State As String

        Private _Percent As System.Nullable(Of Boolean)

        Private _Id As Long

        Private _CreateDate As System.Nullable(Of Date)

        Private _ChangedDate As System.Nullable(Of Date)

        Public Sub New()
            MyBase.New()
        End Sub

        <Global.System.Data.Linq.Mapping.Column(Storage:="_PosID", DbType:="SmallInt")> _
        Public Property PosID() As System.Nullable(Of Short)
            Get
                Return Me._PosID
            End Get
            Set(ByVal value As System.Nullable(Of Short))
                ' The nullable comparison treats Nothing and 0 as different, so assigning 0 to an
                ' unset PosID raises both events.
                If (Me._PosID.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._PosID = value
                    Me.SendPropertyChanged("PosID")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.Column(Storage:="_Rate", DbType:="Real")> _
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

        <Global.System.Data.Linq.Mapping.Column(Storage:="_Year", DbType:="Int")> _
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

        <Global.System.Data.Linq.Mapping.Column(Storage:="_State", DbType:="NVarChar(2)")> _
        Public Property State() As String
            Get
                Return Me._State
            End Get
            Set(ByVal value As String)
                ' State is NVarChar(2) like PR_StateID.StateCode but is nullable here. The
                ' comparison is ordinal and case-sensitive, as in the other string setters.
                If (String.Equals(Me._State, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._State = value
                    Me.SendPropertyChanged("State")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.Column(Storage:="_Percent", DbType:="Bit")> _
        Public Property Percent() As System.Nullable(Of Boolean)
            Get
                Return Me._Percent
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                ' A nullable Boolean has three states, Nothing, True and False, and moving between
                ' any two of them counts as a change.
                If (Me._Percent.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Percent = value
                    Me.SendPropertyChanged("Percent")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same identity mapping as PR_StateID.Id: the value is generated by the database on insert
        ''' and synchronised back into _Id, with the column named id.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.Column(Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, Name:="id")> _
        Public Property Id() As Long
            Get
                Return Me._Id
            End Get
            Set(ByVal value As Long)
                If ((Me._Id = value)  _
                            = False) Then
                    Me.SendPropertyChanging()
                    Me._Id = value
                    Me.SendPropertyChanged("Id")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.Column(Storage:="_CreateDate", DbType:="DateTime")> _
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

        <Global.System.Data.Linq.Mapping.Column(Storage:="_ChangedDate", DbType:="DateTime")> _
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

        Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Behaves the same as PR_StateID.SendPropertyChanging and raises nothing when no handler
        ''' is attached.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanging()
            If (Not (Me.PropertyChangingEvent) Is Nothing) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub

        ''' <summary>
        ''' Passes the setter's property name, for example "Rate" after a Rate assignment, so a
        ''' bound listener can refresh just that value.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
            If (Not (Me.PropertyChangedEvent) Is Nothing) Then
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

End Namespace
