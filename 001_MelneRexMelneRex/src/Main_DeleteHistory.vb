    ''' <summary>
    ''' Maps a record of deleted data to a database table through LINQ to SQL: an identity key, a
    ''' description, the table name, module, delete date, user, and the deleted row's old id, date
    ''' and amount. Each property setter compares the incoming value with the stored one, and only
    ''' when they differ does it raise PropertyChanging, write the field and raise PropertyChanged
    ''' with the property's name. The Changing call must come before the write so a listener can
    ''' still read the old value. Setting a value equal to the current one raises nothing.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.TableAttribute()>
    Public Class Main_DeleteHistory
        Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' One shared instance is passed with every PropertyChanging event, so that event names no
        ''' property and no new arguments object is built for each set.
        ''' </summary>
        Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

#Region "Private Storage of columns"
        Private _Id As Long

        Private _Description As String

        Private _TableName As String

        Private _ModuleID As Global.System.Nullable(Of Short)

        Private _DeleteDate As Global.System.Nullable(Of Date)

        Private _UserID As Global.System.Nullable(Of Short)

        Private _OldID As Global.System.Nullable(Of Long)

        Private _OldDate As Global.System.Nullable(Of Date)

        Private _OldAmount As Global.System.Nullable(Of Decimal)
#End Region

        ''' <summary>
        ''' The database generates this key on insert, and AutoSync OnInsert reads it back after the
        ''' insert. Because Storage names the field, LINQ to SQL writes _Id directly and this
        ''' setter's events do not fire for that sync.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
        Public Property Id As Long
            Get
                Return Me._Id
            End Get
            Set(value As Long)
                ' Written as a test that equality is False, which means the values differ; an
                ' equal value skips both events.
                If ((Me._Id = value) _
                            = False) Then
                    ' Raised before the field changes, so any handler sees the entity still
                    ' holding its previous value.
                    Me.SendPropertyChanging()
                    Me._Id = value
                    Me.SendPropertyChanged("Id")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(250)")>
        Public Property Description As String
            Get
                Return Me._Description
            End Get
            Set(value As String)
                ' The shared String.Equals treats two Nothing values as equal but Nothing and ""
                ' as different. It is ordinal and case-sensitive, so "Abc" over "abc" raises both
                ' events.
                If (String.Equals(Me._Description, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._Description = value
                    Me.SendPropertyChanged("Description")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TableName", DbType:="NVarChar(35)")>
        Public Property TableName As String
            Get
                Return Me._TableName
            End Get
            Set(value As String)
                If (String.Equals(Me._TableName, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._TableName = value
                    Me.SendPropertyChanged("TableName")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ModuleID", DbType:="SmallInt")>
        Public Property ModuleID As Global.System.Nullable(Of Short)
            Get
                Return Me._ModuleID
            End Get
            Set(value As Global.System.Nullable(Of Short))
                ' Nullable equality: an empty value equals an empty value, but an empty value and
                ' 0 differ. Setting 0 over Nothing raises both events.
                If (Me._ModuleID.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._ModuleID = value
                    Me.SendPropertyChanged("ModuleID")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DeleteDate", DbType:="DateTime")>
        Public Property DeleteDate As Global.System.Nullable(Of Date)
            Get
                Return Me._DeleteDate
            End Get
            Set(value As Global.System.Nullable(Of Date))
                ' Dates are compared by their tick count, so two dates at the same instant but
                ' with a different Kind count as equal and raise nothing.
                If (Me._DeleteDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._DeleteDate = value
                    Me.SendPropertyChanged("DeleteDate")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="SmallInt")>
        Public Property UserID As Global.System.Nullable(Of Short)
            Get
                Return Me._UserID
            End Get
            Set(value As Global.System.Nullable(Of Short))
                If (Me._UserID.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._UserID = value
                    Me.SendPropertyChanged("UserID")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OldID", DbType:="BigInt")>
        Public Property OldID As Global.System.Nullable(Of Long)
            Get
                Return Me._OldID
            End Get
            Set(value As Global.System.Nullable(Of Long))
                If (Me._OldID.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._OldID = value
                    Me.SendPropertyChanged("OldID")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OldDate", DbType:="DateTime")>
        Public Property OldDate As Global.System.Nullable(Of Date)
            Get
                Return Me._OldDate
            End Get
            Set(value As Global.System.Nullable(Of Date))
                If (Me._OldDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._OldDate = value
                    Me.SendPropertyChanged("OldDate")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OldAmount", DbType:="Decimal(18,2)")>
        Public Property OldAmount As Global.System.Nullable(Of Decimal)
            Get
                Return Me._OldAmount
            End Get
            Set(value As Global.System.Nullable(Of Decimal))
                ' Decimal equality ignores scale, so 1.0 set over a stored 1.00 is treated as
                ' unchanged and no events fire.
                If (Me._OldAmount.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._OldAmount = value
                    Me.SendPropertyChanged("OldAmount")
                End If
            End Set
        End Property

        Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Overridable, so a derived entity can add work before each change.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanging()
            ' Reads the delegate behind the PropertyChanging event. When no handler is attached,
            ' nothing is raised.
            If (Not (Me.PropertyChangingEvent) Is Nothing) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub

        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
            If (Not (Me.PropertyChangedEvent) Is Nothing) Then
                ' Unlike the changing event, each change gets new arguments carrying the
                ' property's name, e.g. "OldAmount".
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

