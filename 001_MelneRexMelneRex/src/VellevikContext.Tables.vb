' Gives LINQ to SQL access to one database through four typed tables. The shared constructor
' builds a single AttributeMappingSource from the entity classes' mapping attributes. Each
' instance constructor that takes no mapping source hands that shared source to DataContext,
' together with a connection string, an IDbConnection or the string kept in the application
' settings. Every instance constructor then calls OnCreated, which is empty. Each table property
' returns the context's own Table object, so queries on it use this context's connection and
' change tracking. The Delete functions always return True and the Update subs do nothing.
Option Strict On
Option Explicit On

Imports system.data.sqlclient
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<System.Data.Linq.Mapping.DatabaseAttribute(Name:="C:\Users\Ixlenex\Desktop\Vellevik.sdf")>  _
Public Class VellevikContext
    Inherits System.Data.Linq.DataContext
    
    ''' <summary>
    ''' Built once by the shared constructor and reused by every instance, so the mapping is not
    ''' rebuilt for each new context.
    ''' </summary>
    Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource
    
    ''' <summary>
    ''' OnCreated is empty, so calling it here, before the mapping source exists, has no effect.
    ''' </summary>
    Shared Sub New()
        OnCreated()
        mappingSource = New System.Data.Linq.Mapping.AttributeMappingSource()
    End Sub

    Public Sub New()
        MyBase.New(Global.MelneRex.MelneRex.My.MySettings.Default.C__Users_Ixlenex_Desktop_Vellevik_SDFConnectionString, mappingSource)
        OnCreated
    End Sub
    
    Public Sub New(ByVal connection As String)
        MyBase.New(connection, mappingSource)
        OnCreated
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection)
        MyBase.New(connection, mappingSource)
        OnCreated
    End Sub
    
    ''' <summary>
    ''' The parameter hides the shared field, so this overload and the next one use the caller's
    ''' mapping source instead.
    ''' </summary>
    Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
        OnCreated
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
        OnCreated
    End Sub
    
    Public ReadOnly Property RaldeRio As System.Data.Linq.Table(Of RaldeRio)
        Get
            Return Me.GetTable(Of RaldeRio)
        End Get
    End Property
    
    Public ReadOnly Property CompaniesList As System.Data.Linq.Table(Of CompaniesList)
        Get
            Return Me.GetTable(Of CompaniesList)
        End Get
    End Property
    
    Public ReadOnly Property CustomerUserList As System.Data.Linq.Table(Of CustomerUserList)
        Get
            Return Me.GetTable(Of CustomerUserList)
        End Get
    End Property
    
    Public ReadOnly Property HardwareList As System.Data.Linq.Table(Of HardwareList)
        Get
            Return Me.GetTable(Of HardwareList)
        End Get
    End Property
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Shared Sub OnCreated
    End Sub
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Shared Function DeleteCompaniesListFile As Boolean
        Return true
    End Function
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Shared Function DeleteCustomerUserListFile As Boolean
        Return true
    End Function
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Shared Sub UpdateCompaniesListFile(ByVal original As Object, ByVal current As Object, ByVal changeAction As Object)
    End Sub
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Shared Sub UpdateCustomerUserListFile(ByVal original As Object, ByVal current As Object, ByVal changeAction As Object)
    End Sub
End Class

