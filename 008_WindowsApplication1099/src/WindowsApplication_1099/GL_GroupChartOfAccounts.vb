' Maps one row of a group-of-accounts table for LINQ to SQL and holds the chart-of-accounts rows
' that belong to the group. Each column setter compares the new value with the stored field and,
' only when they differ, raises PropertyChanging, stores the value, then raises PropertyChanged.
' This lets a tracking DataContext record the original state before the edit. The child collection
' is an EntitySet whose attach and detach callbacks, set up in the constructor, keep each child's
' back-reference pointing at this group.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Namespace WindowsApplication_1099
<Global.System.Data.Linq.Mapping.TableAttribute()> _
Public Class GL_GroupChartOfAccounts
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared args instance with an empty property name is reused for every PropertyChanging
    ''' event, so handlers learn that something is about to change but not which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _Id As Long

    Private _HeaderName As String

    Private _TotalName As String

    Private _HeaderAccount As System.Nullable(Of Double)

    Private _TotalAccount As System.Nullable(Of Double)

    Private _SubGroup As System.Nullable(Of Boolean)

    Private _ConsolidateThru As System.Nullable(Of Double)

    Private _GL_ChartOfAccounts As EntitySet(Of GL_ChartOfAccounts)

    Public Sub New()
        MyBase.New()
        ' Creating the set here means the property never returns Nothing. Adding a child to it
        ' calls attach_GL_ChartOfAccounts, and removing one calls detach_GL_ChartOfAccounts.
        Me._GL_ChartOfAccounts = New EntitySet(Of GL_ChartOfAccounts)(AddressOf Me.attach_GL_ChartOfAccounts, AddressOf Me.detach_GL_ChartOfAccounts)
    End Sub

    ''' <summary>
    ''' The database generates this key on insert, and AutoSync reads it back into _Id through the
    ''' Storage field. A new object therefore holds 0 until its changes have been submitted.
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_HeaderName", DbType:="NVarChar(50)")> _
    Public Property HeaderName() As String
        Get
            Return Me._HeaderName
        End Get
        Set(ByVal value As String)
            ' String.Equals treats two Nothing values as equal but Nothing and an empty string as
            ' different, so changing Nothing to "" still raises both events.
            If (String.Equals(Me._HeaderName, value) = False) Then
                Me.SendPropertyChanging()
                Me._HeaderName = value
                Me.SendPropertyChanged("HeaderName")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TotalName", DbType:="NVarChar(50)")> _
    Public Property TotalName() As String
        Get
            Return Me._TotalName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._TotalName, value) = False) Then
                Me.SendPropertyChanging()
                Me._TotalName = value
                Me.SendPropertyChanged("TotalName")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_HeaderAccount", DbType:="Float")> _
    Public Property HeaderAccount() As System.Nullable(Of Double)
        Get
            Return Me._HeaderAccount
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            ' Nullable Equals counts two empty values as equal. Setting Nothing when the field is
            ' already Nothing raises no event, while changing Nothing to 100.0 raises both.
            If (Me._HeaderAccount.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._HeaderAccount = value
                Me.SendPropertyChanged("HeaderAccount")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TotalAccount", DbType:="Float")> _
    Public Property TotalAccount() As System.Nullable(Of Double)
        Get
            Return Me._TotalAccount
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._TotalAccount.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._TotalAccount = value
                Me.SendPropertyChanged("TotalAccount")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SubGroup", DbType:="Bit")> _
    Public Property SubGroup() As System.Nullable(Of Boolean)
        Get
            Return Me._SubGroup
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._SubGroup.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._SubGroup = value
                Me.SendPropertyChanged("SubGroup")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ConsolidateThru", DbType:="Float")> _
    Public Property ConsolidateThru() As System.Nullable(Of Double)
        Get
            Return Me._ConsolidateThru
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            If (Me._ConsolidateThru.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ConsolidateThru = value
                Me.SendPropertyChanged("ConsolidateThru")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Links this row's Id to IdGroup on GL_ChartOfAccounts, so the set holds the accounts whose
    ''' IdGroup matches this group.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="GroupAccountsID", Storage:="_GL_ChartOfAccounts", ThisKey:="Id", OtherKey:="IdGroup", DeleteRule:="NO ACTION")> _
    Public Property GL_ChartOfAccounts() As EntitySet(Of GL_ChartOfAccounts)
        Get
            Return Me._GL_ChartOfAccounts
        End Get
        Set(ByVal value As EntitySet(Of GL_ChartOfAccounts))
            ' Assign replaces the contents of the existing set rather than the set object itself,
            ' so the attach and detach callbacks keep running for the old and new children.
            Me._GL_ChartOfAccounts.Assign(value)
        End Set
    End Property

    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the backing delegate VB creates for the event. It is Nothing
        ' until a handler is added, and in that case nothing is raised.
        If ((Not (Me.PropertyChangingEvent) Is Nothing) _
                    = True) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing) _
                    = True) Then
            ' A new args object carries the exact property name, unlike the shared empty one used
            ' for PropertyChanging.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    Private Sub attach_GL_ChartOfAccounts(ByVal entity As GL_ChartOfAccounts)
        ' The group raises its own PropertyChanging before the child's GL_GroupChartOfAccounts
        ' property is set to it, so a tracking DataContext sees the group as about to change.
        Me.SendPropertyChanging()
        entity.GL_GroupChartOfAccounts = Me
    End Sub

    Private Sub detach_GL_ChartOfAccounts(ByVal entity As GL_ChartOfAccounts)
        Me.SendPropertyChanging()
        ' Setting the child's reference to Nothing leaves that child without a group once it has
        ' been removed from the set.
        entity.GL_GroupChartOfAccounts = Nothing
    End Sub
End Class
End Namespace
