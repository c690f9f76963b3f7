Option Strict Off
Option Explicit On

<Global.System.Data.Linq.Mapping.TableAttribute()> _
Public Class GL_SysInfo
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _LastPostID As System.Nullable(Of Integer)

    Private _ProcessedUntil As String

    Private _Id As Long

    Public Sub New()
        MyBase.New()
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastPostID", DbType:="Int")> _
    Public Property LastPostID() As System.Nullable(Of Integer)
        Get
            Return Me._LastPostID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._LastPostID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._LastPostID = value
                Me.SendPropertyChanged("LastPostID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ProcessedUntil", DbType:="NVarChar(10)")> _
    Public Property ProcessedUntil() As String
        Get
            Return Me._ProcessedUntil
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ProcessedUntil, value) = False) Then
                Me.SendPropertyChanging()
                Me._ProcessedUntil = value
                Me.SendPropertyChanged("ProcessedUntil")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)> _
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

    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute()> _
Public Class GL_YearEndClose
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _Id As Long

    Private _Date As System.Nullable(Of Date)

    Private _DateStamp As System.Nullable(Of Date)

    Private _Password As String

    Public Sub New()
        MyBase.New()
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)> _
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Date", Storage:="_Date", DbType:="DateTime")> _
    Public Property [Date]() As System.Nullable(Of Date)
        Get
            Return Me._Date
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._Date.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._Date = value
                Me.SendPropertyChanged("Date")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateStamp", DbType:="DateTime")> _
    Public Property DateStamp() As System.Nullable(Of Date)
        Get
            Return Me._DateStamp
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._DateStamp.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._DateStamp = value
                Me.SendPropertyChanged("DateStamp")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Password", DbType:="NChar(100) NOT NULL", CanBeNull:=false)> _
    Public Property Password() As String
        Get
            Return Me._Password
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Password, value) = False) Then
                Me.SendPropertyChanging()
                Me._Password = value
                Me.SendPropertyChanged("Password")
            End If
        End Set
    End Property

    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
