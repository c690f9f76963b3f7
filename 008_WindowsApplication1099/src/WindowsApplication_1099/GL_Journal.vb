' Maps one journal row for LINQ to SQL, with a short code, a name and a database-generated key. It
' holds two child collections: ledger rows and recurring entries. Column setters raise
' PropertyChanging and PropertyChanged only when the value really changes, so a DataContext can
' note the original state first. Each collection's attach and detach callbacks point a child's
' GL_Journal at this journal or clear it, keeping both sides of the link in step.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Namespace WindowsApplication_1099
<Global.System.Data.Linq.Mapping.TableAttribute()> _
Public Class GL_Journal
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Shared args with an empty name are reused for every PropertyChanging event, so handlers get
    ''' no property name from them.
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _JournalID As String

    Private _JournalName As String

    Private _Id As Long

    Private _GL_Ledger As EntitySet(Of GL_Ledger)

    Private _GL_RecurringEntries As EntitySet(Of GL_RecurringEntries)

    Public Sub New()
        MyBase.New()
        ' Both sets are built here with their callbacks. As a result, neither property ever
        ' returns Nothing, and Assign in the setters always has a target.
        Me._GL_Ledger = New EntitySet(Of GL_Ledger)(AddressOf Me.attach_GL_Ledger, AddressOf Me.detach_GL_Ledger)
        Me._GL_RecurringEntries = New EntitySet(Of GL_RecurringEntries)(AddressOf Me.attach_GL_RecurringEntries, AddressOf Me.detach_GL_RecurringEntries)
    End Sub

    ''' <summary>
    ''' The column holds two characters, but the setter accepts any length; only the database
    ''' applies the limit when changes are submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_JournalID", DbType:="NVarChar(2)")> _
    Public Property JournalID() As String
        Get
            Return Me._JournalID
        End Get
        Set(ByVal value As String)
            ' Comparing with String.Equals handles Nothing on either side without an exception,
            ' and an unchanged value raises no events.
            If (String.Equals(Me._JournalID, value) = False) Then
                Me.SendPropertyChanging()
                Me._JournalID = value
                Me.SendPropertyChanged("JournalID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_JournalName", DbType:="NVarChar(30)")> _
    Public Property JournalName() As String
        Get
            Return Me._JournalName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._JournalName, value) = False) Then
                Me.SendPropertyChanging()
                Me._JournalName = value
                Me.SendPropertyChanged("JournalName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The database generates this key, and AutoSync copies it into _Id after insert. It stays 0 on
    ''' a new journal until its changes are submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="BigInt NOT NULL IDENTITY", AutoSync:=AutoSync.OnInsert, IsPrimaryKey:=True, IsDbGenerated:=True, Name:="id")> _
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

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="JournalId", Storage:="_GL_Ledger", ThisKey:="Id,Id", OtherKey:="IdJournal,IdJournal", DeleteRule:="NO ACTION")> _
    Public Property GL_Ledger() As EntitySet(Of GL_Ledger)
        Get
            Return Me._GL_Ledger
        End Get
        Set(ByVal value As EntitySet(Of GL_Ledger))
            ' Assign copies the given items into the existing set, keeping this journal's attach
            ' and detach callbacks in force.
            Me._GL_Ledger.Assign(value)
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="JournalId", Storage:="_GL_RecurringEntries", ThisKey:="Id,Id", OtherKey:="IdJournal,IdJournal", DeleteRule:="NO ACTION")> _
    Public Property GL_RecurringEntries() As EntitySet(Of GL_RecurringEntries)
        Get
            Return Me._GL_RecurringEntries
        End Get
        Set(ByVal value As EntitySet(Of GL_RecurringEntries))
            Me._GL_RecurringEntries.Assign(value)
        End Set
    End Property

    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        ' The event is raised only when a handler is attached; PropertyChangingEvent stays Nothing
        ' otherwise.
        If ((Not (Me.PropertyChangingEvent) Is Nothing) _
                    = True) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing) _
                    = True) Then
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    Private Sub attach_GL_Ledger(ByVal entity As GL_Ledger)
        ' The journal signals a pending change of its own before the ledger row's GL_Journal is
        ' set to it.
        Me.SendPropertyChanging()
        entity.GL_Journal = Me
    End Sub

    Private Sub detach_GL_Ledger(ByVal entity As GL_Ledger)
        Me.SendPropertyChanging()
        entity.GL_Journal = Nothing
    End Sub

    Private Sub attach_GL_RecurringEntries(ByVal entity As GL_RecurringEntries)
        ' Recurring entries follow the same pattern as ledger rows: the journal announces a
        ' change, then becomes the child's GL_Journal.
        Me.SendPropertyChanging()
        entity.GL_Journal = Me
    End Sub

    Private Sub detach_GL_RecurringEntries(ByVal entity As GL_RecurringEntries)
        ' Removing an entry from the set clears its GL_Journal, leaving it attached to no journal.
        Me.SendPropertyChanging()
        entity.GL_Journal = Nothing
    End Sub
End Class
End Namespace
