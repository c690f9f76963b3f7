' Maps one detail line of a recurring general-ledger entry to a database table through LINQ to
' SQL: an amount, a credit flag, department and account keys, and a key tying it to a parent
' GL_RecurringEntries row. Every setter compares values, raises PropertyChanging, writes the field
' and then raises PropertyChanged, so a tracking DataContext can record the old state before it is
' overwritten. The parent link is held twice, in the EntityRef field and in the IdRecurringEntries
' key. Only the association setter keeps the two in step with the parent's detail collection.
Option Strict On
Option Explicit On

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class GL_RecurringEntriesDetails
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared instance with an empty property name is reused for every changing notification,
    ''' so a PropertyChanging listener learns that the object is about to change but not which
    ''' property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _Amount As System.Nullable(Of Decimal)
    
    Private _Credit As System.Nullable(Of Boolean)
    
    Private _Id As Long
    
    Private _IdDepartment As System.Nullable(Of Long)
    
    Private _IdAccount As System.Nullable(Of Long)
    
    Private _IdRecurringEntries As System.Nullable(Of Long)
    
    ''' <summary>
    ''' As a structure this starts empty, so HasLoadedOrAssignedValue stays false until the parent
    ''' is loaded or assigned.
    ''' </summary>
    Private _GL_RecurringEntries As System.Data.Linq.EntityRef(Of GL_RecurringEntries)
    
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Decimal(18,2) keeps two places after the point in the database column.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount", DbType:="Decimal(18,2)")>  _
    Public Property Amount() As System.Nullable(Of Decimal)
        Get
            Return Me._Amount
        End Get
        Set
            ' Nullable Equals is true when both sides are Nothing or hold equal values, but the
            ' HasValue test still lets the events fire whenever the stored value is Nothing. So
            ' assigning Nothing to an unset Amount notifies listeners, while assigning 12.50 over
            ' 12.50 does not.
            If ((Me._Amount.Equals(value) = false)  _
                        OrElse (Me._Amount.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._Amount = value
                Me.SendPropertyChanged("Amount")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Credit", DbType:="Bit")>  _
    Public Property Credit() As System.Nullable(Of Boolean)
        Get
            Return Me._Credit
        End Get
        Set
            If ((Me._Credit.Equals(value) = false)  _
                        OrElse (Me._Credit.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._Credit = value
                Me.SendPropertyChanged("Credit")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The database fills this identity key on insert and AutoSync.OnInsert copies it back into the
    ''' object; until then it holds whatever was assigned, 0 by default.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idDepartment", Storage:="_IdDepartment", DbType:="BigInt")>  _
    Public Property IdDepartment() As System.Nullable(Of Long)
        Get
            Return Me._IdDepartment
        End Get
        Set
            If ((Me._IdDepartment.Equals(value) = false)  _
                        OrElse (Me._IdDepartment.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._IdDepartment = value
                Me.SendPropertyChanged("IdDepartment")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idAccount", Storage:="_IdAccount", DbType:="BigInt")>  _
    Public Property IdAccount() As System.Nullable(Of Long)
        Get
            Return Me._IdAccount
        End Get
        Set
            If ((Me._IdAccount.Equals(value) = false)  _
                        OrElse (Me._IdAccount.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._IdAccount = value
                Me.SendPropertyChanged("IdAccount")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Writing this key directly changes only the stored foreign key; it neither loads nor replaces
    ''' the parent held in the association field.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idRecurringEntries", Storage:="_IdRecurringEntries", DbType:="BigInt")>  _
    Public Property IdRecurringEntries() As System.Nullable(Of Long)
        Get
            Return Me._IdRecurringEntries
        End Get
        Set
            If ((Me._IdRecurringEntries.Equals(value) = false)  _
                        OrElse (Me._IdRecurringEntries.HasValue = false)) Then
                Me.SendPropertyChanging
                Me._IdRecurringEntries = value
                Me.SendPropertyChanged("IdRecurringEntries")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="RecurringEntryId", Storage:="_GL_RecurringEntries", ThisKey:="IdRecurringEntries", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property GL_RecurringEntries() As GL_RecurringEntries
        Get
            Return Me._GL_RecurringEntries.Entity
        End Get
        Set(ByVal value As GL_RecurringEntries)
            Dim previousValue As GL_RecurringEntries = Me._GL_RecurringEntries.Entity
            ' The HasLoadedOrAssignedValue test lets the first assignment through even when it is
            ' Nothing, which would otherwise equal the empty reference and be skipped.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._GL_RecurringEntries.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing) _
                            = false) Then
                    ' The reference is cleared before the old parent's collection drops this row,
                    ' so the row no longer points at that parent while the collection changes.
                    Me._GL_RecurringEntries.Entity = Nothing
                    previousValue.GL_RecurringEntriesDetails.Remove(Me)
                End If
                Me._GL_RecurringEntries.Entity = value
                If ((value Is Nothing) _
                            = false) Then
                    value.GL_RecurringEntriesDetails.Add(Me)
                    ' The key is written to the field, bypassing the IdRecurringEntries setter, so
                    ' no separate change event is raised for it; it takes whatever Id the parent
                    ' holds at this moment.
                    Me._IdRecurringEntries = value.Id
                Else
                    Me._IdRecurringEntries = Nothing
                End If
                Me.SendPropertyChanged("GL_RecurringEntries")
            End If
        End Set
    End Property
    
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, Me.emptyChangingEventArgs)
    End Sub
    
    ''' <summary>
    ''' Unlike the changing event, this one names the property, so a new event-args object is built
    ''' on each call.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(propertyName As [String])
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
