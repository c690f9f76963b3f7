' Maps a database table row to a LINQ to SQL entity with a database-generated Id, two nullable
' account keys (Debit and Credit) and two nullable timestamps. Each setter raises PropertyChanging
' before storing and PropertyChanged after, so LINQ to SQL change tracking and any bound listeners
' see every edit. Debit and Credit are foreign keys, and each is mirrored by an EntityRef
' association to GL_ChartOfAccounts. Assigning an association writes the matching key and updates
' the account's inverse collection. Writing a raw key directly is refused once its association has
' been loaded or assigned.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Namespace WindowsApplication_1099
    <Table()> _
    Public Class AR_AccountsGL
        Implements INotifyPropertyChanging, INotifyPropertyChanged

#Region "Private fields."
        ''' <summary>
        ''' One shared instance with an empty name is reused for every changing event, so listeners
        ''' learn only that this object is about to change, not which property.
        ''' </summary>
        Private Shared emptyChangingEventArgs As New PropertyChangingEventArgs(String.Empty)
        Private _Id As Long
        Private _Debit As Nullable(Of Long)
        Private _Credit As Nullable(Of Long)
        Private _CreateDate As Nullable(Of Date)
        Private _ChangeDate As Nullable(Of Date)

        ''' <summary>
        ''' The Credit key pairs with _GL_ChartOfAccounts (AR_CreditID), and the Debit key pairs
        ''' with _DebitGL_ChartOfAccounts (AR_DebitID).
        ''' </summary>
        Private _GL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)
        Private _DebitGL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)
#End Region
#Region "Constructor."

        Public Sub New()
            MyBase.New()
            ' Fresh EntityRefs start with HasLoadedOrAssignedValue False, and the key setters and
            ' association setters test that flag.
            Me._GL_ChartOfAccounts = New EntityRef(Of GL_ChartOfAccounts)
            Me._DebitGL_ChartOfAccounts = New EntityRef(Of GL_ChartOfAccounts)

        End Sub


#End Region


        ''' <summary>
        ''' The identity column is filled by the database, and AutoSync.OnInsert copies the
        ''' generated value back into _Id after the insert.
        ''' </summary>
        <Column(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property Id() As Long
            Get
                Return Me._Id
            End Get
            Set(ByVal value As Long)
                If (Me._Id <> value) Then
                    Me.SendPropertyChanging()
                    Me._Id = value
                    Me.SendPropertyChanged("Id")
                End If
            End Set
        End Property

        <Column(Storage:="_Debit", DbType:="BigInt")> _
        Public Property Debit() As Nullable(Of Long)
            Get
                Return Me._Debit
            End Get
            Set(ByVal value As Nullable(Of Long))
                ' Nullable Equals compares both presence and value, so Nothing to 5 counts as a
                ' change but 5 to 5 raises no events.
                If (Me._Debit.Equals(value) = False) Then
                    ' Once DebitGL_ChartOfAccounts holds a loaded or assigned entity, a new raw
                    ' key would contradict it, so callers must change the association instead.
                    If Me._DebitGL_ChartOfAccounts.HasLoadedOrAssignedValue Then
                        Throw New ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging()
                    Me._Debit = value
                    Me.SendPropertyChanged("Debit")
                End If
            End Set
        End Property

        <Column(Storage:="_Credit", DbType:="BigInt")> _
        Public Property Credit() As Nullable(Of Long)
            Get
                Return Me._Credit
            End Get
            Set(ByVal value As Nullable(Of Long))
                If (Me._Credit.Equals(value) = False) Then
                    ' Credit is guarded by the GL_ChartOfAccounts reference in the same way.
                    If Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue Then
                        Throw New ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging()
                    Me._Credit = value
                    Me.SendPropertyChanged("Credit")
                End If
            End Set
        End Property

        <Column(Storage:="_CreateDate", DbType:="DateTime")> _
        Public Property CreateDate() As Nullable(Of Date)
            Get
                Return Me._CreateDate
            End Get
            Set(ByVal value As Nullable(Of Date))
                If (Me._CreateDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._CreateDate = value
                    Me.SendPropertyChanged("CreateDate")
                End If
            End Set
        End Property


        <Column(Storage:="_ChangeDate", DbType:="DateTime")> _
        Public Property ChangeDate() As Nullable(Of Date)
            Get
                Return Me._ChangeDate
            End Get
            Set(ByVal value As Nullable(Of Date))
                If (Me._ChangeDate.Equals(value) = False) Then
                    Me.SendPropertyChanging()
                    Me._ChangeDate = value
                    Me.SendPropertyChanged("ChangeDate")
                End If
            End Set
        End Property


        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AR_CreditID", Storage:="_GL_ChartOfAccounts", ThisKey:="Credit", OtherKey:="Id", IsForeignKey:=True)> _
        Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
            Get
                Return Me._GL_ChartOfAccounts.Entity
            End Get
            Set(ByVal value As GL_ChartOfAccounts)
                Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
                ' The setter also runs when the reference was never loaded, so assigning Nothing
                ' to an untouched reference still marks it assigned and clears Credit.
                If ((Object.Equals(previousValue, value) = False) OrElse (Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue = False)) Then
                    Me.SendPropertyChanging()
                    If (Not (previousValue) Is Nothing) Then
                        ' The reference is emptied before the old account's AR_AccountsGL
                        ' collection is updated, so any callback from that collection sees this
                        ' side already detached.
                        Me._GL_ChartOfAccounts.Entity = Nothing
                        previousValue.AR_AccountsGL.Remove(Me)
                    End If
                    Me._GL_ChartOfAccounts.Entity = value
                    If (Not (value) Is Nothing) Then
                        value.AR_AccountsGL.Add(Me)
                        ' The key is written to the field, not through Credit, because the Credit
                        ' setter would throw now that the reference is assigned; for example, an
                        ' account with Id 42 leaves _Credit at 42.
                        Me._Credit = value.Id
                    Else
                        Me._Credit = CType(Nothing, Nullable(Of Long))
                    End If
                    ' Only the association name is reported, and no separate notice is raised for
                    ' the Credit key it changed.
                    Me.SendPropertyChanged("GL_ChartOfAccounts")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AR_DebitID", Storage:="_DebitGL_ChartOfAccounts", ThisKey:="Debit", OtherKey:="Id", IsForeignKey:=True)> _
        Public Property DebitGL_ChartOfAccounts() As GL_ChartOfAccounts
            Get
                Return Me._DebitGL_ChartOfAccounts.Entity
            End Get
            Set(ByVal value As GL_ChartOfAccounts)
                Dim previousValue As GL_ChartOfAccounts = Me._DebitGL_ChartOfAccounts.Entity
                If ((Object.Equals(previousValue, value) = False) OrElse (Me._DebitGL_ChartOfAccounts.HasLoadedOrAssignedValue = False)) Then
                    Me.SendPropertyChanging()
                    If (Not (previousValue) Is Nothing) Then
                        Me._DebitGL_ChartOfAccounts.Entity = Nothing
                        ' The debit side keeps its inverse link in the account's AR_DebitID
                        ' collection, not in AR_AccountsGL.
                        previousValue.AR_DebitID.Remove(Me)
                    End If
                    Me._DebitGL_ChartOfAccounts.Entity = value
                    If (Not (value) Is Nothing) Then
                        value.AR_DebitID.Add(Me)
                        ' The Debit setter is bypassed here for the same reason as on the credit
                        ' side, and Nothing clears the key below.
                        Me._Debit = value.Id
                    Else
                        Me._Debit = CType(Nothing, Nullable(Of Long))
                    End If
                    Me.SendPropertyChanged("DebitGL_ChartOfAccounts")
                End If
            End Set
        End Property

        Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Overridable so that subclasses can hook in before any tracked change is stored.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanging()
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End Sub

        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
            ' Unlike the changing event, each call creates new arguments that carry the property
            ' name.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
