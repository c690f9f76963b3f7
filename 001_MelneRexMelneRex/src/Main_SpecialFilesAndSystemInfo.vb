' Maps two database tables for LINQ to SQL, one row per instance: Main_SpecialFiles holds a
' described entry with an image blob and an XML file name, and Main_SystemInfo holds a keyed
' record of version, customer, module and date values. Every property setter follows the same
' order. It compares the new value with the stored field, and only when they differ does it raise
' PropertyChanging, write the field, then raise PropertyChanged with the property's name. Raising
' PropertyChanging before the write lets the DataContext change tracker capture the row as it was
' before the edit. Values read from the database go straight into the Storage fields, so loading a
' row raises no events.
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

''' <summary>
''' With no Name given, the attribute maps this class to a table named after the class.
''' </summary>
<Table()> _
Public Class Main_SpecialFiles
    Implements INotifyPropertyChanging, INotifyPropertyChanged

#Region "Private Fields"
    ''' <summary>
    ''' One shared instance with an empty property name is reused for every PropertyChanging
    ''' notification, so setters allocate nothing for the before-change event.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
#End Region

#Region "Constructors"
    ''' <summary>
    ''' LINQ to SQL needs this parameterless constructor to create instances when it reads rows.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
#End Region

#Region "Table Properties"
    Private _Id As Int64
    ''' <summary>
    ''' The database assigns this identity value, so it is not sent on insert. AutoSync.OnInsert
    ''' copies the generated key back into _Id after SubmitChanges. Before that, a new object keeps
    ''' the default 0.
    ''' </summary>
    <Column(Name:="id", Storage:="_Id", DbType:="BigInt NOT NULL IDENTITY", AutoSync:=AutoSync.OnInsert, IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property Id() As Long
        Get
            Return _Id
        End Get
        Set(ByVal value As Long)
            ' Skipping the notifications when the value is unchanged keeps the change tracker from
            ' marking an untouched row as modified.
            If ((Me._Id = value) _
                = False) Then
                Me.SendPropertyChanging()
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    Private _Description As String
    ''' <summary>
    ''' With no Name given, the column name defaults to the property name.
    ''' </summary>
    <Column(Storage:="_Description", DBType:="NVarChar(50)")> _
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            ' VB's = on strings treats Nothing and "" as equal. Assigning "" when the field is
            ' Nothing (or the reverse) therefore stores nothing and raises no events.
            If ((Me._Description = value) _
                = False) Then
                Me.SendPropertyChanging()
                Me._Description = value
                Me.SendPropertyChanged("Description")
            End If
        End Set
    End Property

    Private _ModuleID As Short?
    <Column(Storage:="_ModuleID", DBType:="SmallInt")> _
    Public Property ModuleID() As Short?
        Get
            Return _ModuleID
        End Get
        Set(ByVal value As Short?)
            ' Nullable Equals treats two empty values as equal and an empty value as different
            ' from any number. For example, going from Nothing to 0 counts as a change and raises
            ' both events.
            If ((Me._ModuleID.Equals(value)) _
                = False) Then
                Me.SendPropertyChanging()
                Me._ModuleID = value
                Me.SendPropertyChanged("ModuleID")
            End If
        End Set
    End Property

    Private _Img_File As System.Data.Linq.Binary
    ''' <summary>
    ''' UpdateCheck.Never keeps this blob out of the optimistic concurrency check, so updates do not
    ''' compare the stored image against the original.
    ''' </summary>
    <Column(Storage:="_Img_File", DBType:="Image", CanBeNull:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property Img_File() As System.Data.Linq.Binary
        Get
            Return _Img_File
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
            ' This is a reference comparison. A different Binary instance holding the same bytes
            ' still counts as a change and is written.
            If ((Me._Img_File Is value) _
                = False) Then
                Me.SendPropertyChanging()
                Me._Img_File = value
                Me.SendPropertyChanged("Img_File")
            End If
        End Set
    End Property

    Private _XML_FileName As String
    <Column(Storage:="_XML_FileName", DBType:="NVarChar(50)")> _
    Public Property XML_FileName() As String
        Get
            Return _XML_FileName
        End Get
        Set(ByVal value As String)
            ' The same Nothing-versus-"" equality as in Description applies here.
            If ((Me._XML_FileName = value) _
                = False) Then
                Me.SendPropertyChanging()
                Me._XML_FileName = value
                Me.SendPropertyChanged("XML_FileName")
            End If
        End Set
    End Property

    Private _CreateDate As Date?
    <Column(Storage:="_CreateDate", DBType:="DateTime")> _
    Public Property CreateDate() As Date?
        Get
            Return _CreateDate
        End Get
        Set(ByVal value As Date?)
            ' Equality is by date value, so assigning an equal Date raises no notifications.
            If ((Me._CreateDate.Equals(value)) _
                = False) Then
                Me.SendPropertyChanging()
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property

    Private _ChangedDate As Date?
    <Column(Storage:="_ChangedDate", DBType:="DateTime")> _
    Public Property ChangedDate() As Date?
        Get
            Return _ChangedDate
        End Get
        Set(ByVal value As Date?)
            If ((Me._ChangedDate.Equals(value)) _
                = False) Then
                Me.SendPropertyChanging()
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property
#End Region

#Region "INotifyPropertyChanging Implementation"
    Public Event PropertyChanging As PropertyChangingEventHandler _
        Implements INotifyPropertyChanging.PropertyChanging

    ''' <summary>
    ''' Overridable, so a subclass can add work before each field write. Raising an event with no
    ''' handlers attached does nothing.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()

        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)

    End Sub
#End Region

#Region "INotifyPropertyChanged Implementation"
    Public Event PropertyChanged As PropertyChangedEventHandler _
        Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Unlike the changing event, each call creates new args that carry the property name, so
    ''' listeners can tell which property changed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))

    End Sub
#End Region

End Class

<Table()> _
Public Class Main_SystemInfo
    Implements INotifyPropertyChanging, INotifyPropertyChanged

#Region "Private Fields"
    ''' <summary>
    ''' This is the same reusable empty-name args as in Main_SpecialFiles; each class keeps its own
    ''' shared copy.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
#End Region

#Region "Constructors"
    Public Sub New()
        MyBase.New()
    End Sub
#End Region

#Region "Table Properties"
    Private _Id As Int64
    ''' <summary>
    ''' Unlike Main_SpecialFiles, this key is not database-generated. The caller must set Id before
    ''' inserting, or the row goes in with 0.
    ''' </summary>
    <Column(Name:="id", Storage:="_Id", DBType:="BigInt NOT NULL", IsPrimaryKey:=True)> _
    Public Property Id() As Long
        Get
            Return _Id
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

    Private _AmeVersion As Double?
    <Column(Storage:="_AmeVersion", DBType:="Float")> _
    Public Property AmeVersion() As Double?
        Get
            Return _AmeVersion
        End Get
        Set(ByVal value As Double?)
            ' Nullable Double equality follows Double.Equals, under which NaN equals NaN.
            ' Reassigning NaN over NaN therefore raises no events.
            If ((Me._AmeVersion.Equals(value)) _
                = False) Then
                Me.SendPropertyChanging()
                Me._AmeVersion = value
                Me.SendPropertyChanged("AmeVersion")
            End If
        End Set
    End Property

    Private _CustomerID As Int64?
    <Column(Storage:="_CustomerID", DBType:="BigInt")> _
    Public Property CustomerID() As Long?
        Get
            Return _CustomerID
        End Get
        Set(ByVal value As Long?)
            ' Going from Nothing to a value, or back, counts as a change here.
            If ((Me._CustomerID.Equals(value)) _
                = False) Then
                Me.SendPropertyChanging()
                Me._CustomerID = value
                Me.SendPropertyChanged("CustomerID")
            End If
        End Set
    End Property

    Private _UsedID As Int64?
    <Column(Storage:="_UsedID", DBType:="BigInt")> _
    Public Property UsedID() As Long?
        Get
            Return _UsedID
        End Get
        Set(ByVal value As Long?)
            If ((Me._UsedID.Equals(value)) _
                = False) Then
                Me.SendPropertyChanging()
                Me._UsedID = value
                Me.SendPropertyChanged("UsedID")
            End If
        End Set
    End Property

    Private _Module_GL As Int32?
    <Column(Storage:="_Module_GL", DBType:="Int")> _
    Public Property Module_GL() As Integer?
        Get
            Return _Module_GL
        End Get
        Set(ByVal value As Integer?)
            ' Each Module_ property below keeps the same compare, notify, write, notify order with
            ' Nullable equality. Nothing and 0 are distinct values.
            If ((Me._Module_GL.Equals(value)) _
                = False) Then
                Me.SendPropertyChanging()
                Me._Module_GL = value
                Me.SendPropertyChanged("Module_GL")
            End If
        End Set
    End Property


    Private _Module_PR As Int32?
    <Column(Storage:="_Module_PR", DBType:="Int")> _
    Public Property Module_PR() As Integer?
        Get
            Return _Module_PR
        End Get
        Set(ByVal value As Integer?)
            If ((Me._Module_PR.Equals(value)) _
                = False) Then
                Me.SendPropertyChanging()
                Me._Module_PR = value
                Me.SendPropertyChanged("Module_PR")
            End If
        End Set
    End Property


    Private _Module_AR As Int32?
    <Column(Storage:="_Module_AR", DBType:="Int")> _
    Public Property Module_AR() As Integer?
        Get
            Return _Module_AR
        End Get
        Set(ByVal value As Integer?)
            If ((Me._Module_AR.Equals(value)) _
                = False) Then
                Me.SendPropertyChanging()
                Me._Module_AR = value
                Me.SendPropertyChanged("Module_AR")
            End If
        End Set
    End Property


    Private _Module_AP As Int32?
    <Column(Storage:="_Module_AP", DBType:="Int")> _
    Public Property Module_AP() As Integer?
        Get
            Return _Module_AP
        End Get
        Set(ByVal value As Integer?)
            If ((Me._Module_AP.Equals(value)) _
                = False) Then
                Me.SendPropertyChanging()
                Me._Module_AP = value
                Me.SendPropertyChanged("Module_AP")
            End If
        End Set
    End Property


    Private _Module_EF As Int32?
    <Column(Storage:="_Module_EF", DBType:="Int")> _
    Public Property Module_EF() As Integer?
        Get
            Return _Module_EF
        End Get
        Set(ByVal value As Integer?)
            If ((Me._Module_EF.Equals(value)) _
                = False) Then
                Me.SendPropertyChanging()
                Me._Module_EF = value
                Me.SendPropertyChanged("Module_EF")
            End If
        End Set
    End Property


    Private _Module_ES As Int32?
    <Column(Storage:="_Module_ES", DBType:="Int")> _
    Public Property Module_ES() As Integer?
        Get
            Return _Module_ES
        End Get
        Set(ByVal value As Integer?)
            If ((Me._Module_ES.Equals(value)) _
                = False) Then
                Me.SendPropertyChanging()
                Me._Module_ES = value
                Me.SendPropertyChanged("Module_ES")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same pattern as the other Module_ properties. The storage field name and the column name
    ''' match the property name.
    ''' </summary>
    Private _Module_1099 As Int32?
    <Column(Storage:="_Module_1099", DBType:="Int")> _
    Public Property Module_1099() As Integer?
        Get
            Return _Module_1099
        End Get
        Set(ByVal value As Integer?)
            If ((Me._Module_1099.Equals(value)) _
                = False) Then
                Me.SendPropertyChanging()
                Me._Module_1099 = value
                Me.SendPropertyChanged("Module_1099")
            End If
        End Set
    End Property

    Private _CreateDate As Date?
    <Column(Storage:="_CreateDate", DBType:="DateTime")> _
    Public Property CreateDate() As Date?
        Get
            Return _CreateDate
        End Get
        Set(ByVal value As Date?)
            ' Equality is by Nullable Date value, so assigning the same timestamp raises no
            ' events.
            If ((Me._CreateDate.Equals(value)) _
                = False) Then
                Me.SendPropertyChanging()
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property

    Private _ChangedDate As Date?
    <Column(Storage:="_ChangedDate", DBType:="DateTime")> _
    Public Property ChangedDate() As Date?
        Get
            Return _ChangedDate
        End Get
        Set(ByVal value As Date?)
            ' Changing this value only marks the row as modified. Nothing in this class sets it
            ' automatically when other properties change.
            If ((Me._ChangedDate.Equals(value)) _
                = False) Then
                Me.SendPropertyChanging()
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property
#End Region

#Region "INotifyPropertyChanging Implementation"
    Public Event PropertyChanging As PropertyChangingEventHandler _
        Implements INotifyPropertyChanging.PropertyChanging

    ''' <summary>
    ''' A subclass may override this, but it should still raise the event. The change tracker
    ''' depends on it to record the original state before the write.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()

        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)

    End Sub
#End Region

#Region "INotifyPropertyChanged Implementation"
    Public Event PropertyChanged As PropertyChangedEventHandler _
        Implements INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        ' A new args object is created for each notification and carries the name passed by the
        ' setter.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))

    End Sub
#End Region

End Class
