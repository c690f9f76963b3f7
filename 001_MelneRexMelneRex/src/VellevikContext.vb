' Exposes four attribute-mapped tables through a LINQ to SQL DataContext. Each property returns a
' fresh Table view of the entity type, so queries run only when enumerated. The file also declares
' two form and module enumerations.
Imports MelneRex.MelneRex
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Database(Name:="C:\Users\Developer\Desktop\Vellevik.sdf")>
Public Class VellevikContext
    Inherits DataContext

    ''' <summary>
    ''' Shared, so every context reuses the attribute mapping metadata instead of rebuilding it per
    ''' instance.
    ''' </summary>
    Private Shared mappingSource As MappingSource = New AttributeMappingSource()

    Public Sub New(ByVal connection As String)
        MyBase.New(connection, mappingSource)
    End Sub

    Public ReadOnly Property AmeSystemInfo As Table(Of Global.MelneRex.MelneRex.AmeSystemInfo)
        Get
            Return Me.GetTable(Of Global.MelneRex.MelneRex.AmeSystemInfo)()
        End Get
    End Property

    Public ReadOnly Property CompaniesList As Table(Of Global.MelneRex.MelneRex.CompaniesList)
        Get
            Return Me.GetTable(Of Global.MelneRex.MelneRex.CompaniesList)()
        End Get
    End Property

    Public ReadOnly Property CustomerUserList As Table(Of Global.MelneRex.MelneRex.CustomerUserList)
        Get
            Return Me.GetTable(Of Global.MelneRex.MelneRex.CustomerUserList)()
        End Get
    End Property

    Public ReadOnly Property HardwareList As Table(Of Global.MelneRex.MelneRex.HardwareList)
        Get
            Return Me.GetTable(Of Global.MelneRex.MelneRex.HardwareList)()
        End Get
    End Property
End Class

Namespace Global.MelneRex

    Public Enum AME_Form
        ''' <summary>
        ''' Later members count up from zero despite the blank lines, so _CopyCompany is 1 and
        ''' _Vendors is 6.
        ''' </summary>
        _Companies = 0
        _CopyCompany
        _RenameCompany

        _Departments
        _CheckingAccounts
        _CheckFormats
        _Vendors

    End Enum

    Public Enum AME_Module
        ''' <summary>
        ''' Values run consecutively, _GL is 1 through _ES at 7.
        ''' </summary>
        _Main = 0
        _GL
        _PR
        _AR
        _AP
        _1099
        _EF
        _ES
    End Enum

End Namespace
