' Maps one row of the AP_SysInfo table for LINQ to SQL, holding a start and end date, a last
' payment amount and a vendor name, none of them required. Each setter except Id skips an
' unchanged value, then runs the partial Changing hook, raises PropertyChanging, stores the value,
' raises PropertyChanged and runs the Changed hook. Id is left to the database identity and read
' back after insert.
Imports System.ComponentModel
Imports System.Data.Linq.Mapping
Imports System.Data.Linq

<Table()> _
Public Class AP_SysInfo
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' Shared and reused for every property, so PropertyChanging handlers cannot tell which
    ''' property is changing.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _Id As Long

    Private _StartDate As System.Nullable(Of Date)

    Private _EndDate As System.Nullable(Of Date)

    Private _LastAmountPaid As System.Nullable(Of Decimal)

    Private _VendorName As String

#Region "Extensibility Method Definitions"
    Partial Private Sub OnCreated()
    End Sub
    Partial Private Sub OnStartDateChanging(value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnStartDateChanged()
    End Sub
    Partial Private Sub OnEndDateChanging(value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnEndDateChanged()
    End Sub
    Partial Private Sub OnLastAmountPaidChanging(value As System.Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnLastAmountPaidChanged()
    End Sub
    Partial Private Sub OnVendorNameChanging(value As String)
    End Sub
    Partial Private Sub OnVendorNameChanged()
    End Sub
#End Region

    Public Sub New()
        MyBase.New()
        Me.OnCreated()
    End Sub

    ''' <summary>
    ''' Database-generated identity, copied back into _Id after insert; it reads 0 before that.
    ''' </summary>
    <Column(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Long)
            If Me._Id <> value Then
                Call Me.SendPropertyChanging()
                Me._Id = value
                Call Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Column(Storage:="_StartDate", DbType:="DateTime")> _
    Public Property StartDate() As System.Nullable(Of Date)
        Get
            Return Me._StartDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            ' The comparison covers the whole DateTime, including time of day, so moving only the
            ' time still raises both events; nothing here checks that StartDate comes before
            ' EndDate.
            If (Me._StartDate.Equals(value) = False) Then
                Me.OnStartDateChanging(value)
                Me.SendPropertyChanging()
                Me._StartDate = value
                Me.SendPropertyChanged("StartDate")
                Me.OnStartDateChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_EndDate", DbType:="DateTime")> _
    Public Property EndDate() As System.Nullable(Of Date)
        Get
            Return Me._EndDate
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._EndDate.Equals(value) = False) Then
                Me.OnEndDateChanging(value)
                Me.SendPropertyChanging()
                Me._EndDate = value
                Me.SendPropertyChanged("EndDate")
                Me.OnEndDateChanged()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Decimal held in memory can carry more scale than the two places the column declares, so
    ''' a value such as 12.345 may not read back unchanged after a save and reload.
    ''' </summary>
    <Column(Storage:="_LastAmountPaid", DbType:="Decimal(18,2)")> _
    Public Property LastAmountPaid() As System.Nullable(Of Decimal)
        Get
            Return Me._LastAmountPaid
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (Me._LastAmountPaid.Equals(value) = False) Then
                Me.OnLastAmountPaidChanging(value)
                Me.SendPropertyChanging()
                Me._LastAmountPaid = value
                Me.SendPropertyChanged("LastAmountPaid")
                Me.OnLastAmountPaidChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_VendorName", DbType:="NVarChar(200)")> _
    Public Property VendorName() As String
        Get
            Return Me._VendorName
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals accepts Nothing on either side and is case-sensitive, so
            ' changing "abc" to "Abc" raises both events, while Nothing to Nothing raises none.
            If (String.Equals(Me._VendorName, value) = False) Then
                Me.OnVendorNameChanging(value)
                Me.SendPropertyChanging()
                Me._VendorName = value
                Me.SendPropertyChanged("VendorName")
                Me.OnVendorNameChanged()
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' PropertyChanging always fires before the field changes, which lets a tracker record the
    ''' original value.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

End Class
