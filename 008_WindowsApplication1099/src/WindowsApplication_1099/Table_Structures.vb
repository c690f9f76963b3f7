' Maps two database tables to LINQ to SQL entity classes whose properties read and write the
' private fields named by each column's Storage setting. Each property setter compares the new
' value with the stored one. Only when they differ does it raise PropertyChanging before the
' assignment and PropertyChanged after it. A tracking DataContext relies on that order to record
' original values, so only real changes are marked for update.
Option Strict Off
Option Explicit On
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Namespace WindowsApplication_1099

''' <summary>
''' Maps to a table named GL_SysInfo, since the attribute gives no Name, and holds one row's
''' LastPostID, ProcessedUntil and key.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class GL_SysInfo
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    ''' <summary>
    ''' One shared instance with an empty property name is passed on every changing notification, so
    ''' listeners learn only that the object is about to change, not which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    
    Private _LastPostID As System.Nullable(Of Integer)
    
    Private _ProcessedUntil As String
    
    Private _Id As Long
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastPostID", DbType:="Int")>  _
    Public Property LastPostID() As System.Nullable(Of Integer)
        Get
            Return Me._LastPostID
        End Get
        Set
            ' Nullable Equals treats two empty values as equal, so assigning Nothing when the
            ' field already holds no value raises no events.
            If (Me._LastPostID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LastPostID = value
                Me.SendPropertyChanged("LastPostID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The setter does not check length, so a value longer than ten characters is accepted here and
    ''' only meets the NVarChar(10) limit when changes are submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ProcessedUntil", DbType:="NVarChar(10)")>  _
    Public Property ProcessedUntil() As String
        Get
            Return Me._ProcessedUntil
        End Get
        Set
            If (String.Equals(Me._ProcessedUntil, value) = false) Then
                Me.SendPropertyChanging
                Me._ProcessedUntil = value
                Me.SendPropertyChanged("ProcessedUntil")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The database generates this identity, so a new object keeps 0 until it is inserted.
    ''' AutoSync.OnInsert then reads the generated value back and writes it straight into _Id
    ''' through Storage, raising no events.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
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
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Must run before the field is assigned: a tracking context copies the original values when
    ''' this event fires, and raising it afterwards would let the change go undetected.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
        
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
        
    End Sub
End Class

''' <summary>
''' Maps to a table named GL_YearEndClose and follows the same compare, notify, assign, notify
''' pattern as GL_SysInfo.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class GL_YearEndClose
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    
    Private _Id As Long
    
    Private _Date As System.Nullable(Of Date)
    
    Private _DateStamp As System.Nullable(Of Date)
    
    Private _Password As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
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
    
    ''' <summary>
    ''' Brackets are needed because Date is a Visual Basic keyword, while Name keeps the column
    ''' called Date.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Date", Storage:="_Date", DbType:="DateTime")>  _
    Public Property [Date]() As System.Nullable(Of Date)
        Get
            Return Me._Date
        End Get
        Set
            If (Me._Date.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Date = value
                Me.SendPropertyChanged("Date")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateStamp", DbType:="DateTime")>  _
    Public Property DateStamp() As System.Nullable(Of Date)
        Get
            Return Me._DateStamp
        End Get
        Set
            If (Me._DateStamp.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DateStamp = value
                Me.SendPropertyChanged("DateStamp")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NChar(100) is fixed length, so SQL Server pads stored values with spaces to 100 characters,
    ''' and a value read back will not equal the shorter string that was written. The NOT NULL
    ''' column means a row holding Nothing here cannot be saved.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Password", DbType:="NChar(100) NOT NULL", CanBeNull:=false)>  _
    Public Property Password() As String
        Get
            Return Me._Password
        End Get
        Set
            ' String.Equals is ordinal and case sensitive and accepts Nothing on either side, so
            ' changing only the letter case still counts as a change.
            If (String.Equals(Me._Password, value) = false) Then
                Me.SendPropertyChanging
                Me._Password = value
                Me.SendPropertyChanged("Password")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
        
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
        
    End Sub
End Class

End Namespace
