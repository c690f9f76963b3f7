Option Strict On
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

Namespace WindowsApplication_1099
    <Global.System.Data.Linq.Mapping.TableAttribute()>
    Public Class GL_RecurringEntriesDetails
        Implements INotifyPropertyChanging, INotifyPropertyChanged

        <EditorBrowsableAttribute(EditorBrowsableState.Never)>
        Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

        <EditorBrowsableAttribute(EditorBrowsableState.Never)>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

        Private _Amount As System.Nullable(Of Decimal)

        Private _Credit As System.Nullable(Of Boolean)

        Private _Id As Long

        Private _IdDepartment As System.Nullable(Of Long)

        Private _IdAccount As System.Nullable(Of Long)

        Private _IdRecurringEntries As System.Nullable(Of Long)

        Private _GL_RecurringEntries As EntityRef(Of GL_RecurringEntries)

        Public Sub New()
            MyBase.New
            Me._GL_RecurringEntries = New EntityRef(Of GL_RecurringEntries)()
        End Sub

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2)")>
        Public Property Amount() As System.Nullable(Of Decimal)
            Get
                Return Me._Amount
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Me._Amount.Equals(value) = False) Then
                    Me.SendPropertyChanging
                    Me._Amount = value
                    Me.SendPropertyChanged("Amount")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Credit", DbType:="Bit")>
        Public Property Credit() As System.Nullable(Of Boolean)
            Get
                Return Me._Credit
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me._Credit.Equals(value) = False) Then
                    Me.SendPropertyChanging
                    Me._Credit = value
                    Me.SendPropertyChanged("Credit")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>
        Public Property Id() As Long
            Get
                Return Me._Id
            End Get
            Set(ByVal value As Long)
                If ((Me._Id = value)  _
                            = false) Then
                    Me.SendPropertyChanging
                    Me._Id = value
                    Me.SendPropertyChanged("Id")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idDepartment", Storage:="_IdDepartment", DbType:="BigInt")>
        Public Property IdDepartment() As System.Nullable(Of Long)
            Get
                Return Me._IdDepartment
            End Get
            Set(ByVal value As System.Nullable(Of Long))
                If (Me._IdDepartment.Equals(value) = False) Then
                    Me.SendPropertyChanging
                    Me._IdDepartment = value
                    Me.SendPropertyChanged("IdDepartment")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idAccount", Storage:="_IdAccount", DbType:="BigInt")>
        Public Property IdAccount() As System.Nullable(Of Long)
            Get
                Return Me._IdAccount
            End Get
            Set(ByVal value As System.Nullable(Of Long))
                If (Me._IdAccount.Equals(value) = False) Then
                    Me.SendPropertyChanging
                    Me._IdAccount = value
                    Me.SendPropertyChanged("IdAccount")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idRecurringEntries", Storage:="_IdRecurringEntries", DbType:="BigInt")>
        Public Property IdRecurringEntries() As System.Nullable(Of Long)
            Get
                Return Me._IdRecurringEntries
            End Get
            Set(ByVal value As System.Nullable(Of Long))
                If (Me._IdRecurringEntries.Equals(value) = False) Then
                    If Me._GL_RecurringEntries.HasLoadedOrAssignedValue Then
                        Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging
                    Me._IdRecurringEntries = value
                    Me.SendPropertyChanged("IdRecurringEntries")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="RecurringEntryId", Storage:="_GL_RecurringEntries", ThisKey:="IdRecurringEntries", OtherKey:="Id", IsForeignKey:=true)>
        Public Property GL_RecurringEntries() As GL_RecurringEntries
            Get
                Return Me._GL_RecurringEntries.Entity
            End Get
            Set(ByVal value As GL_RecurringEntries)
                Dim previousValue As GL_RecurringEntries = Me._GL_RecurringEntries.Entity
                If ((Object.Equals(previousValue, value) = false)  _
                            OrElse (Me._GL_RecurringEntries.HasLoadedOrAssignedValue = false)) Then
                    Me.SendPropertyChanging
                    If ((previousValue Is Nothing) _
                                = false) Then
                        Me._GL_RecurringEntries.Entity = Nothing
                        previousValue.GL_RecurringEntriesDetails.Remove(Me)
                    End If
                    Me._GL_RecurringEntries.Entity = value
                    If ((value Is Nothing) _
                                = false) Then
                        value.GL_RecurringEntriesDetails.Add(Me)
                        Me._IdRecurringEntries = value.Id
                    Else
                        Me._IdRecurringEntries = Nothing
                    End If
                    Me.SendPropertyChanged("GL_RecurringEntries")
                End If
            End Set
        End Property

        Protected Overridable Sub SendPropertyChanging()
            If ((Me.PropertyChangingEvent Is Nothing)  _
                        = false) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub

        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
            If ((Me.PropertyChangedEvent Is Nothing)  _
                        = false) Then
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
