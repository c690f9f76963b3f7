' Maps a row of the PR_TaxDepositPayeeInformation table to an object for LINQ to SQL: a payee
' name, three address lines and create and change dates, keyed by a database-generated Id. The
' column setters follow the same order of compare, PropertyChanging, store and PropertyChanged, so
' a change tracker sees the old state first. The object is the parent side of a one-to-many link.
' Its PR_TaxInformation collection holds rows whose IdPayee matches this Id, and the collection's
' attach and detach callbacks set or clear each child's PR_TaxDepositPayeeInformation reference so
' both sides agree.
Imports System.ComponentModel
Imports System.Data.Linq
Imports WindowsApplication_1099.WindowsApplication_1099

Namespace WindowsApplication_1099
    <Global.System.Data.Linq.Mapping.TableAttribute()>
    Public Class PR_TaxDepositPayeeInformation
        Implements INotifyPropertyChanging, INotifyPropertyChanged

        ''' <summary>
        ''' One shared instance serves every PropertyChanging notification; the empty property name
        ''' tells listeners nothing about which property changes.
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
        ''' Child rows linked by IdPayee; created once in the constructor and afterwards only
        ''' refilled through Assign, never replaced.
        ''' </summary>
        Private _PR_TaxInformation As EntitySet(Of PR_TaxInformation)

        Public Sub New()
            MyBase.New()
            ' The EntitySet calls attach_PR_TaxInformation for each child added and
            ' detach_PR_TaxInformation for each child removed, which is how editing the collection
            ' also updates each child's parent reference.
            Me._PR_TaxInformation = New EntitySet(Of PR_TaxInformation)(AddressOf Me.attach_PR_TaxInformation, AddressOf Me.detach_PR_TaxInformation)
        End Sub

        ''' <summary>
        ''' Identity column named id, generated by the database; AutoSync OnInsert copies the new
        ''' value back after insert, so a new payee reads 0 until then.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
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

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayeeName", DbType:="NVarChar(100)")>
        Public Property PayeeName() As String
            Get
                Return Me._PayeeName
            End Get
            Set(ByVal value As String)
                ' The shared String.Equals compares text by value and accepts Nothing on either
                ' side, so repeating the same name raises no events.
                If (String.Equals(Me._PayeeName, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._PayeeName = value
                    Me.SendPropertyChanged("PayeeName")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddressLine1", DbType:="NVarChar(100)")>
        Public Property AddressLine1() As String
            Get
                Return Me._AddressLine1
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._AddressLine1, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._AddressLine1 = value
                    Me.SendPropertyChanged("AddressLine1")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddressLine2", DbType:="NVarChar(100)")>
        Public Property AddressLine2() As String
            Get
                Return Me._AddressLine2
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._AddressLine2, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._AddressLine2 = value
                    Me.SendPropertyChanged("AddressLine2")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddressLine3", DbType:="NVarChar(100)")>
        Public Property AddressLine3() As String
            Get
                Return Me._AddressLine3
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._AddressLine3, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._AddressLine3 = value
                    Me.SendPropertyChanged("AddressLine3")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>
        Public Property CreateDate() As System.Nullable(Of Date)
            Get
                Return Me._CreateDate
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                ' Nullable Equals counts two Nothing values as equal, so only a real change of
                ' date raises the events.
                If (Me._CreateDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._CreateDate = value
                    Me.SendPropertyChanged("CreateDate")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>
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
        ''' Children are matched by their IdPayee against this Id. With the NO ACTION delete rule,
        ''' deleting a payee does not cascade to child rows in the database.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="PayeeID", Storage:="_PR_TaxInformation", ThisKey:="Id", OtherKey:="IdPayee", DeleteRule:="NO ACTION")>
        Public Property PR_TaxInformation() As EntitySet(Of PR_TaxInformation)
            Get
                Return Me._PR_TaxInformation
            End Get
            Set(ByVal value As EntitySet(Of PR_TaxInformation))
                ' Assign replaces the contents of the existing set with the given items rather
                ' than swapping the set object, so the attach and detach callbacks run for the
                ' children added and removed.
                Me._PR_TaxInformation.Assign(value)
            End Set
        End Property

        Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raises PropertyChanging only when a handler is attached; called before each field write
        ''' and before each child is attached or detached.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanging()
            If ((Me.PropertyChangingEvent Is Nothing) _
                        = False) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub

        ''' <summary>
        ''' Raises PropertyChanged carrying the name of the property that was just written.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
            If ((Me.PropertyChangedEvent Is Nothing) _
                        = False) Then
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
            End If
        End Sub

        ''' <summary>
        ''' Announces the coming change on this payee, then points the added child at it so the
        ''' child's reference matches the collection.
        ''' </summary>
        Private Sub attach_PR_TaxInformation(ByVal entity As PR_TaxInformation)
            Me.SendPropertyChanging()
            entity.PR_TaxDepositPayeeInformation = Me
        End Sub

        ''' <summary>
        ''' Announces the change, then clears the removed child's reference to this payee.
        ''' </summary>
        Private Sub detach_PR_TaxInformation(ByVal entity As PR_TaxInformation)
            Me.SendPropertyChanging()
            entity.PR_TaxDepositPayeeInformation = Nothing
        End Sub
    End Class
End Namespace
