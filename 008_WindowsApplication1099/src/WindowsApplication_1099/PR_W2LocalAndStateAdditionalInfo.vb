' A LINQ to SQL entity for one row holding two two-place decimal amounts, a state flag, state and
' local codes, create and change timestamps, an employee id and a year. Each property setter
' compares the incoming value with its backing field and acts only when they differ. It then
' raises PropertyChanging, stores the value, and raises PropertyChanged with the property's name.
' That order lets a DataContext change tracker record the row's original state before the field is
' overwritten.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel
Imports System

Namespace WindowsApplication_1099
''' <summary>
''' With no Name given, LINQ to SQL maps this class to a table of the same name.
''' </summary>
<Table()>  _
Public Class PR_W2LocalAndStateAdditionalInfo
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared instance with an empty property name serves every setter, so announcing a pending
    ''' change allocates nothing.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _Id As Long
    
    Private _Amount1 As System.Nullable(Of Decimal)
    
    Private _Amount2 As System.Nullable(Of Decimal)
    
    Private _StateFlag As System.Nullable(Of Boolean)
    
    Private _StateCode As String
    
    Private _LocalCode As String
    
    Private _CreateDate As System.Nullable(Of Date)
    
    Private _ChangedDate As System.Nullable(Of Date)
    
    Private _IdEmployee As System.Nullable(Of Long)
    
    Private _Year As System.Nullable(Of Integer)
    
    ''' <summary>
    ''' Id is an identity column filled by the database, and AutoSync.OnInsert reads the generated
    ''' value back into _Id after the row is inserted.
    ''' </summary>
    <Column(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, Name:="id")>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Assigning the current value again raises no events, so the entity is not reported as
            ' changed.
            If ((Me._Id = value)  _
                        = false) Then
                ' PropertyChanging has to come before the store, or a listener would only ever see
                ' the new value.
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The column keeps two decimal places, so values with more digits after the point are not
    ''' stored exactly as given.
    ''' </summary>
    <Column(Storage:="_Amount1", DbType:="Decimal(18,2)")>  _
    Public Property Amount1() As System.Nullable(Of Decimal)
        Get
            Return Me._Amount1
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal and Nothing against any value as
            ' different, so Nothing to 0D counts as a change.
            If (Me._Amount1.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Amount1 = value
                Me.SendPropertyChanged("Amount1")
            End If
        End Set
    End Property
    
    <Column(Storage:="_Amount2", DbType:="Decimal(18,2)")>  _
    Public Property Amount2() As System.Nullable(Of Decimal)
        Get
            Return Me._Amount2
        End Get
        Set
            If (Me._Amount2.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Amount2 = value
                Me.SendPropertyChanged("Amount2")
            End If
        End Set
    End Property
    
    <Column(Storage:="_StateFlag", DbType:="Bit")>  _
    Public Property StateFlag() As System.Nullable(Of Boolean)
        Get
            Return Me._StateFlag
        End Get
        Set
            If (Me._StateFlag.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._StateFlag = value
                Me.SendPropertyChanged("StateFlag")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The column holds at most two characters.
    ''' </summary>
    <Column(Storage:="_StateCode", DbType:="NVarChar(2)")>  _
    Public Property StateCode() As String
        Get
            Return Me._StateCode
        End Get
        Set
            ' The shared String.Equals accepts Nothing on either side and compares
            ' case-sensitively, so "ny" to "NY" raises both events.
            If (String.Equals(Me._StateCode, value) = false) Then
                Me.SendPropertyChanging
                Me._StateCode = value
                Me.SendPropertyChanged("StateCode")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The column holds at most twenty characters.
    ''' </summary>
    <Column(Storage:="_LocalCode", DbType:="NVarChar(20)")>  _
    Public Property LocalCode() As String
        Get
            Return Me._LocalCode
        End Get
        Set
            If (String.Equals(Me._LocalCode, value) = false) Then
                Me.SendPropertyChanging
                Me._LocalCode = value
                Me.SendPropertyChanged("LocalCode")
            End If
        End Set
    End Property
    
    <Column(Storage:="_CreateDate", DbType:="DateTime")>  _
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
    
    <Column(Storage:="_ChangedDate", DbType:="DateTime")>  _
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
    ''' The Name argument maps this property to the column idEmployee, which differs from the
    ''' property name only in case.
    ''' </summary>
    <Column(Name:="idEmployee", Storage:="_IdEmployee", DbType:="BigInt")>  _
    Public Property IdEmployee() As System.Nullable(Of Long)
        Get
            Return Me._IdEmployee
        End Get
        Set
            If (Me._IdEmployee.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IdEmployee = value
                Me.SendPropertyChanged("IdEmployee")
            End If
        End Set
    End Property
    
    <Column(Storage:="_Year", DbType:="Int")>  _
    Public Property Year() As System.Nullable(Of Integer)
        Get
            Return Me._Year
        End Get
        Set
            If (Me._Year.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Year = value
                Me.SendPropertyChanged("Year")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' The handler check uses the field VB generates behind the PropertyChanging event. Overridable
    ''' lets a subclass add work or replace the notification.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then
            ' A fresh PropertyChangedEventArgs carries the property name, so listeners can tell
            ' which single value changed.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
