' Defines two LINQ to SQL entity classes: one holds a general-ledger posting record (a date range,
' flags, type codes and audit dates), the other a described signature image. Each mapped property
' keeps its value in the private field named by Storage, so LINQ to SQL can fill fields directly
' when loading rows without running the setters. Every setter compares the old and new value, and
' only when they differ it raises PropertyChanging, assigns the value, then raises PropertyChanged
' with the property name. A DataContext relies on that order to snapshot original values and mark
' the entity modified. Id is a database-generated identity key that is read back after insert.
Imports System.Data.Linq
Imports System.ComponentModel

''' <summary>
''' A TableAttribute with no Name maps the class to a table with the class's own name.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()> _
Public Class Main_PostToGL
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared instance with an empty property name is reused for every PropertyChanging raise
    ''' on any entity of this class, so no allocation happens per change, and listeners cannot tell
    ''' from it which property is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As New  _
        System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Stays 0 on a new entity until an insert is submitted and the generated identity is synced
    ''' back.
    ''' </summary>
    Private _Id As Long

    ''' <summary>
    ''' Each Nullable field maps a nullable column, and Nothing stands for SQL NULL.
    ''' </summary>
    Private _EntryDate As Global.System.Nullable(Of Date)

    Private _StartDate As Global.System.Nullable(Of Date)

    Private _EndDate As Global.System.Nullable(Of Date)

    Private _ARTypePost As Global.System.Nullable(Of Short)

    Private _UserID As Global.System.Nullable(Of Short)

    Private _UnPostGL As Global.System.Nullable(Of Boolean)

    Private _ARPostSeparate As Global.System.Nullable(Of Boolean)

    Private _LedgerTypeEntries As Global.System.Nullable(Of Short)

    Private _PostByDepartments As Global.System.Nullable(Of Boolean)

    Private _CreateDate As Global.System.Nullable(Of Date)

    Private _ChangedDate As Global.System.Nullable(Of Date)

    ''' <summary>
    ''' IsDbGenerated keeps this column out of the INSERT statement. AutoSync.OnInsert makes LINQ to
    ''' SQL read the server-assigned identity into _Id after SubmitChanges inserts the row.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
Public Property Id() As Long
    Get
        Return Me._Id
    End Get
    Set
        ' Plain value comparison. Assigning the same number, for example 5 over 5, raises no
        ' events, so the entity is not marked as changed.
        If ((Me._Id = value)  _
                    = false) Then
            ' Raised before the field changes so a change tracker can record the value the row
            ' held in the database.
            Me.SendPropertyChanging
            Me._Id = value
            Me.SendPropertyChanged("Id")
        End If
    End Set
End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EntryDate", DbType:="DateTime")> _
    Public Property EntryDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._EntryDate
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal and Nothing against a date as
            ' unequal. Clearing a set EntryDate to Nothing therefore raises both events, while
            ' setting Nothing over Nothing raises none.
            If (Me._EntryDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._EntryDate = value
                Me.SendPropertyChanged("EntryDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StartDate", DbType:="DateTime")> _
    Public Property StartDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._StartDate
        End Get
        Set
            If (Me._StartDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._StartDate = value
                Me.SendPropertyChanged("StartDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EndDate", DbType:="DateTime")> _
    Public Property EndDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._EndDate
        End Get
        Set
            If (Me._EndDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._EndDate = value
                Me.SendPropertyChanged("EndDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ARTypePost", DbType:="SmallInt")> _
    Public Property ARTypePost() As Global.System.Nullable(Of Short)
        Get
            Return Me._ARTypePost
        End Get
        Set
            ' Same guard for a small integer code: assigning 3 over Nothing counts as a change,
            ' while 3 over 3 does not.
            If (Me._ARTypePost.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ARTypePost = value
                Me.SendPropertyChanged("ARTypePost")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="SmallInt")> _
    Public Property UserID() As Global.System.Nullable(Of Short)
        Get
            Return Me._UserID
        End Get
        Set
            If (Me._UserID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UnPostGL", DbType:="Bit")> _
    Public Property UnPostGL() As Global.System.Nullable(Of Boolean)
        Get
            Return Me._UnPostGL
        End Get
        Set
            ' For a nullable flag, False and Nothing are different values, so replacing Nothing
            ' with False still raises both events and gets written as a change.
            If (Me._UnPostGL.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UnPostGL = value
                Me.SendPropertyChanged("UnPostGL")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ARPostSeparate", DbType:="Bit")> _
    Public Property ARPostSeparate() As Global.System.Nullable(Of Boolean)
        Get
            Return Me._ARPostSeparate
        End Get
        Set
            If (Me._ARPostSeparate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ARPostSeparate = value
                Me.SendPropertyChanged("ARPostSeparate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LedgerTypeEntries", DbType:="SmallInt")> _
    Public Property LedgerTypeEntries() As Global.System.Nullable(Of Short)
        Get
            Return Me._LedgerTypeEntries
        End Get
        Set
            If (Me._LedgerTypeEntries.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LedgerTypeEntries = value
                Me.SendPropertyChanged("LedgerTypeEntries")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostByDepartments", DbType:="Bit")> _
    Public Property PostByDepartments() As Global.System.Nullable(Of Boolean)
        Get
            Return Me._PostByDepartments
        End Get
        Set
            If (Me._PostByDepartments.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PostByDepartments = value
                Me.SendPropertyChanged("PostByDepartments")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")> _
    Public Property CreateDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set
            ' Audit dates follow the same rule as every other property. Nothing in this class sets
            ' them automatically, so callers must assign them before submitting.
            If (Me._CreateDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")> _
    Public Property ChangedDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._ChangedDate
        End Get
        Set
            If (Me._ChangedDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property

    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Overridable so a subclass can add behaviour around the notification. It always sends the
    ''' shared empty-name args rather than the property's name.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    ''' <summary>
    ''' Allocates new args on each call because, unlike the changing event, this one carries the
    ''' name of the property that changed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

End Class

''' <summary>
''' Mapped and change-notifying in the same way as Main_PostToGL, but it holds a short description
''' and an image blob.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()> _
Public Class Main_Signature
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' A separate shared empty-name instance serves this class, used exactly as in the class above.
    ''' </summary>
    Private Shared emptyChangingEventArgs As New  _
        System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Nothing maps to NULL. The column allows at most 50 characters, and a longer string fails
    ''' only when the change is submitted.
    ''' </summary>
    Private _Description As String

    ''' <summary>
    ''' Binary wraps the image bytes, and Nothing means the column is NULL.
    ''' </summary>
    Private _SignatureImage As Global.System.Data.Linq.Binary

    Private _CreateDate As Global.System.Nullable(Of Date)

    Private _ChangedDate As Global.System.Nullable(Of Date)

    Private _Id As Long

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(50)")> _
Public Property Description() As String
    Get
        Return Me._Description
    End Get
    Set
        ' The shared String.Equals accepts Nothing on either side. Nothing and an empty string
        ' count as different, so switching between them raises both events.
        If (String.Equals(Me._Description, value) = false) Then
            Me.SendPropertyChanging
            Me._Description = value
            Me.SendPropertyChanged("Description")
        End If
    End Set
End Property

    ''' <summary>
    ''' UpdateCheck.Never keeps the image column out of the optimistic-concurrency comparison that
    ''' LINQ to SQL adds to UPDATE and DELETE statements. A concurrent change to the image alone is
    ''' therefore not detected as a conflict.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SignatureImage", DbType:="Image", CanBeNull:=True, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
Public Property SignatureImage() As Global.System.Data.Linq.Binary
    Get
        Return Me._SignatureImage
    End Get
    Set
        ' Object.Equals handles Nothing on either side, and otherwise defers to Binary's own
        ' Equals, before deciding whether to notify.
        If (Object.Equals(Me._SignatureImage, value) = false) Then
            Me.SendPropertyChanging
            Me._SignatureImage = value
            Me.SendPropertyChanged("SignatureImage")
        End If
    End Set
End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")> _
Public Property CreateDate() As Global.System.Nullable(Of Date)
    Get
        Return Me._CreateDate
    End Get
    Set
        ' Same Nullable comparison as above: Nothing over Nothing is no change, and any date over
        ' Nothing is a change.
        If (Me._CreateDate.Equals(value) = false) Then
            Me.SendPropertyChanging
            Me._CreateDate = value
            Me.SendPropertyChanged("CreateDate")
        End If
    End Set
End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")> _
Public Property ChangedDate() As Global.System.Nullable(Of Date)
    Get
        Return Me._ChangedDate
    End Get
    Set
        If (Me._ChangedDate.Equals(value) = false) Then
            Me.SendPropertyChanging
            Me._ChangedDate = value
            Me.SendPropertyChanged("ChangedDate")
        End If
    End Set
End Property

    ''' <summary>
    ''' Mapped the same way as Main_PostToGL.Id: an identity primary key that is left out of inserts
    ''' and filled back in after SubmitChanges.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
Public Property Id() As Long
    Get
        Return Me._Id
    End Get
    Set
        ' Equal values raise nothing, so repeated assignment of the synced key does not mark the
        ' entity as modified.
        If ((Me._Id = value)  _
                    = false) Then
            Me.SendPropertyChanging
            Me._Id = value
            Me.SendPropertyChanged("Id")
        End If
    End Set
End Property

    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Sends the class's shared empty-name args before any field is assigned, which keeps the
    ''' original value available to the tracker.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    ''' <summary>
    ''' Reports the changed property by name after the new value is stored, so handlers read the
    ''' updated value.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

End Class
