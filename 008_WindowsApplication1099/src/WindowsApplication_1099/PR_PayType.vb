' Maps one row of a pay type table for LINQ to SQL: nullable bit flags, a database-generated
' bigint key, two timestamps, an integer flag column and a foreign key to PR_Descriptions. Each
' setter ignores unchanged values; otherwise it raises PropertyChanging, writes the backing field,
' then raises PropertyChanged with the property name, so a DataContext can track the edit. The
' IdDescription key and the PR_Descriptions reference share state. Assigning the reference updates
' the key and the other entity's PR_PayType collection, but writing the key directly is refused
' once the reference has been loaded or assigned.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


Namespace WindowsApplication_1099
''' <summary>
''' With no Name given, LINQ to SQL maps the class to a table of the same name, PR_PayType.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class PR_PayType
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared instance with an empty property name serves every PropertyChanging event from
    ''' every entity, so handlers learn that something will change but not which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    ''' <summary>
    ''' The flags are Nullable(Of Boolean) so a database NULL is kept as Nothing, distinct from
    ''' False.
    ''' </summary>
    Private _FWT As System.Nullable(Of Boolean)
    
    Private _FICA As System.Nullable(Of Boolean)
    
    Private _FUTA As System.Nullable(Of Boolean)
    
    Private _MED As System.Nullable(Of Boolean)
    
    Private _SWT As System.Nullable(Of Boolean)
    
    Private _SUI As System.Nullable(Of Boolean)
    
    Private _SDI As System.Nullable(Of Boolean)
    
    Private _Local As System.Nullable(Of Boolean)
    
    Private _OLocal As System.Nullable(Of Boolean)
    
    Private _EFICA As System.Nullable(Of Boolean)
    
    Private _EMED As System.Nullable(Of Boolean)
    
    Private _WC As System.Nullable(Of Boolean)
    
    Private _AccrueVacation As System.Nullable(Of Boolean)
    
    Private _AllowChange As System.Nullable(Of Boolean)
    
    ''' <summary>
    ''' Not nullable, so it reads 0 on a new entity until the database assigns the identity on
    ''' insert.
    ''' </summary>
    Private _Id As Long
    
    Private _IdDescription As System.Nullable(Of Long)
    
    Private _CreateDate As System.Nullable(Of Date)
    
    Private _ChangedDate As System.Nullable(Of Date)
    
    Private _PayTypeFlagInfo As System.Nullable(Of Integer)
    
    Private _FML As System.Nullable(Of Boolean)
    
    ''' <summary>
    ''' Holds the related description with deferred loading; its HasLoadedOrAssignedValue flag is
    ''' what IdDescription checks before allowing a direct key write.
    ''' </summary>
    Private _PR_Descriptions As EntityRef(Of PR_Descriptions)
    
    Public Sub New()
        MyBase.New
        ' Starts the reference in its default state with nothing loaded or assigned, so
        ' IdDescription may be set freely until PR_Descriptions is read or assigned.
        Me._PR_Descriptions = CType(Nothing,EntityRef(Of PR_Descriptions))
    End Sub
    
    ''' <summary>
    ''' Storage names the field, so LINQ to SQL fills it directly when materializing rows, skipping
    ''' this setter and its events.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FWT", DbType:="Bit")>  _
    Public Property FWT() As System.Nullable(Of Boolean)
        Get
            Return Me._FWT
        End Get
        Set
            ' Nullable Equals compares presence as well as value: replacing Nothing with False
            ' counts as a change and raises both events, while setting True over True does
            ' nothing.
            If (Me._FWT.Equals(value) = false) Then
                ' The changing notice must come before the write so a change tracker can still see
                ' the original value.
                Me.SendPropertyChanging
                Me._FWT = value
                Me.SendPropertyChanged("FWT")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FICA", DbType:="Bit")>  _
    Public Property FICA() As System.Nullable(Of Boolean)
        Get
            Return Me._FICA
        End Get
        Set
            If (Me._FICA.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FICA = value
                Me.SendPropertyChanged("FICA")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FUTA", DbType:="Bit")>  _
    Public Property FUTA() As System.Nullable(Of Boolean)
        Get
            Return Me._FUTA
        End Get
        Set
            If (Me._FUTA.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FUTA = value
                Me.SendPropertyChanged("FUTA")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MED", DbType:="Bit")>  _
    Public Property MED() As System.Nullable(Of Boolean)
        Get
            Return Me._MED
        End Get
        Set
            If (Me._MED.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._MED = value
                Me.SendPropertyChanged("MED")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SWT", DbType:="Bit")>  _
    Public Property SWT() As System.Nullable(Of Boolean)
        Get
            Return Me._SWT
        End Get
        Set
            If (Me._SWT.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SWT = value
                Me.SendPropertyChanged("SWT")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SUI", DbType:="Bit")>  _
    Public Property SUI() As System.Nullable(Of Boolean)
        Get
            Return Me._SUI
        End Get
        Set
            If (Me._SUI.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SUI = value
                Me.SendPropertyChanged("SUI")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SDI", DbType:="Bit")>  _
    Public Property SDI() As System.Nullable(Of Boolean)
        Get
            Return Me._SDI
        End Get
        Set
            If (Me._SDI.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SDI = value
                Me.SendPropertyChanged("SDI")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Bracketed because Local is a VB keyword; the column and notification name is still Local.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Local", DbType:="Bit")>  _
    Public Property [Local]() As System.Nullable(Of Boolean)
        Get
            Return Me._Local
        End Get
        Set
            If (Me._Local.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Local = value
                Me.SendPropertyChanged("Local")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OLocal", DbType:="Bit")>  _
    Public Property OLocal() As System.Nullable(Of Boolean)
        Get
            Return Me._OLocal
        End Get
        Set
            If (Me._OLocal.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._OLocal = value
                Me.SendPropertyChanged("OLocal")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EFICA", DbType:="Bit")>  _
    Public Property EFICA() As System.Nullable(Of Boolean)
        Get
            Return Me._EFICA
        End Get
        Set
            If (Me._EFICA.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._EFICA = value
                Me.SendPropertyChanged("EFICA")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EMED", DbType:="Bit")>  _
    Public Property EMED() As System.Nullable(Of Boolean)
        Get
            Return Me._EMED
        End Get
        Set
            If (Me._EMED.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._EMED = value
                Me.SendPropertyChanged("EMED")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WC", DbType:="Bit")>  _
    Public Property WC() As System.Nullable(Of Boolean)
        Get
            Return Me._WC
        End Get
        Set
            If (Me._WC.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._WC = value
                Me.SendPropertyChanged("WC")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccrueVacation", DbType:="Bit")>  _
    Public Property AccrueVacation() As System.Nullable(Of Boolean)
        Get
            Return Me._AccrueVacation
        End Get
        Set
            If (Me._AccrueVacation.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AccrueVacation = value
                Me.SendPropertyChanged("AccrueVacation")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AllowChange", DbType:="Bit")>  _
    Public Property AllowChange() As System.Nullable(Of Boolean)
        Get
            Return Me._AllowChange
        End Get
        Set
            If (Me._AllowChange.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AllowChange = value
                Me.SendPropertyChanged("AllowChange")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' AutoSync.OnInsert reads the identity generated by the database back into _Id after the row
    ''' is inserted, so callers should not assign Id themselves for new rows.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Plain Long comparison, since this key cannot be Nothing.
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' This writes only the key and throws once the PR_Descriptions reference has been loaded or
    ''' assigned; change PR_Descriptions instead.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idDescription", Storage:="_IdDescription", DbType:="BigInt")>  _
    Public Property IdDescription() As System.Nullable(Of Long)
        Get
            Return Me._IdDescription
        End Get
        Set
            If (Me._IdDescription.Equals(value) = false) Then
                ' True after PR_Descriptions has been assigned, or after reading it has loaded the
                ' related row. A bare key change at that point would leave the key and the loaded
                ' entity disagreeing, so it is refused.
                If Me._PR_Descriptions.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._IdDescription = value
                Me.SendPropertyChanged("IdDescription")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing in this class sets CreateDate or ChangedDate; whoever saves the row must fill them.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me._CreateDate
        End Get
        Set
            If (Me._CreateDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
    Public Property ChangedDate() As System.Nullable(Of Date)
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
    ''' Stored as a nullable Int with no interpretation here; any meaning of its bits is decided by
    ''' callers.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayTypeFlagInfo", DbType:="Int")>  _
    Public Property PayTypeFlagInfo() As System.Nullable(Of Integer)
        Get
            Return Me._PayTypeFlagInfo
        End Get
        Set
            If (Me._PayTypeFlagInfo.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PayTypeFlagInfo = value
                Me.SendPropertyChanged("PayTypeFlagInfo")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FML", DbType:="Bit")>  _
    Public Property FML() As System.Nullable(Of Boolean)
        Get
            Return Me._FML
        End Get
        Set
            If (Me._FML.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FML = value
                Me.SendPropertyChanged("FML")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' IsForeignKey marks this side as owning the key column, so IdDescription is the value written
    ''' to the database for the link to PR_Descriptions.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_Descriptions", ThisKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", OtherKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
    Public Property PR_Descriptions() As PR_Descriptions
        Get
            ' Reading Entity can trigger a deferred load, after which IdDescription can no longer
            ' be set directly.
            Return Me._PR_Descriptions.Entity
        End Get
        Set
            Dim previousValue As PR_Descriptions = Me._PR_Descriptions.Entity
            ' The second test lets the first assignment run even when the value equals the current
            ' Nothing, so setting Nothing on a fresh entity still marks the reference as assigned.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._PR_Descriptions.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                ' Detaches from the old description before attaching the new one, keeping the two
                ' sides' collections consistent.
                If ((previousValue Is Nothing)  _
                            = false) Then
                    ' Clearing Entity before Remove means a nested assignment of Nothing made
                    ' during Remove finds Nothing already stored with a value assigned, so it does
                    ' nothing instead of recursing.
                    Me._PR_Descriptions.Entity = Nothing
                    previousValue.PR_PayType.Remove(Me)
                End If
                Me._PR_Descriptions.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    ' Adds this pay type to the new description's collection so both ends of the
                    ' association agree without a reload.
                    value.PR_PayType.Add(Me)
                    ' Copies the key straight into the field, bypassing the IdDescription setter
                    ' and its exception. For example, assigning a description whose Id is 42
                    ' leaves IdDescription reading 42 without raising an IdDescription event.
                    Me._IdDescription = value.Id
                Else
                    ' Clearing the reference also clears the key, so the row is saved with a NULL
                    ' idDescription.
                    Me._IdDescription = New Nullable(Of Long)()
                End If
                ' Only one event pair, named PR_Descriptions, is raised even though the key field
                ' changed too.
                Me.SendPropertyChanged("PR_Descriptions")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Raised by every setter just before a real change, always with the shared empty-name
    ''' arguments.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    ''' <summary>
    ''' Raised after each real change with the property's name, which listeners use to refresh the
    ''' matching value.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Overridable so a subclass can add work to every pre-change notice, such as validation,
    ''' without touching each setter.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the delegate field VB generates for the event; it is Nothing
        ' when no handler is attached.
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' Builds fresh arguments on each call because each notice carries a different property name,
    ''' unlike the changing notice.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        ' Skips creating the arguments when no handler is attached, so entities nobody listens to
        ' pay only this check.
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
End Class
End Namespace
