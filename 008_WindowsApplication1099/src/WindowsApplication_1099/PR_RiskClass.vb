' Holds one row of a LINQ to SQL mapped table: a string column of up to five characters, five
' nullable single-precision columns, a year, an identity primary key and two timestamps. Each
' setter compares the incoming value with its backing field and, only when they differ, raises
' PropertyChanging, stores the value, then raises PropertyChanged with the property name. Because
' every column names a Storage field, LINQ to SQL reads and writes the private fields directly, so
' loading a row does not go through the setters or raise events.
Namespace WindowsApplication_1099
''' <summary>
''' With no Name given, the mapped table name is taken from the class name.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()>
Public Class PR_RiskClass
    Implements System.ComponentModel.INotifyPropertyChanging
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One instance is shared by all setters; the changing notification carries an empty property
    ''' name, so a listener learns that some column is about to change but not which one.
    ''' </summary>
    Private Shared emptyChangingEventArgs As ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Private _RiskClass As String
    Private _AFRate As System.Nullable(Of Single)
    Private _MAFRate As System.Nullable(Of Single)
    Private _SPFRate As System.Nullable(Of Single)
    Private _CompanyRate As System.Nullable(Of Single)
    Private _PayrollDeduct As System.Nullable(Of Single)
    Private _Year As System.Nullable(Of Integer)
    Private _Id As Long
    Private _CreateDate As System.Nullable(Of DateTime)
    Private _ChangedDate As System.Nullable(Of DateTime)

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RiskClass", DbType:="NVarChar(5)")>
    Public Property RiskClass() As String
        Get
            Return Me._RiskClass
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals is ordinal and case-sensitive and accepts Nothing on either
            ' side: Nothing over Nothing raises nothing, while Nothing over an empty string, or
            ' "ab" over "AB", counts as a change.
            If (String.Equals(Me._RiskClass, value) = False) Then
                ' Raised before the field is overwritten so a listener can still read the old
                ' value.
                Me.SendPropertyChanging()
                Me._RiskClass = value
                Me.SendPropertyChanged("RiskClass")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AFRate", DbType:="Real")>
    Public Property AFRate() As System.Nullable(Of Single)
        Get
            Return Me._AFRate
        End Get
        Set(ByVal value As System.Nullable(Of Single))
            ' Nullable Equals treats two Nothing values as equal and Nothing against any value,
            ' even 0, as different; setting 2.5 over 2.5 does nothing, while setting 0 over
            ' Nothing raises both events. NaN also counts as equal to NaN.
            If (Me._AFRate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._AFRate = value
                Me.SendPropertyChanged("AFRate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MAFRate", DbType:="Real")>
    Public Property MAFRate() As System.Nullable(Of Single)
        Get
            Return Me._MAFRate
        End Get
        Set(ByVal value As System.Nullable(Of Single))
            If (Me._MAFRate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._MAFRate = value
                Me.SendPropertyChanged("MAFRate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SPFRate", DbType:="Real")>
    Public Property SPFRate() As System.Nullable(Of Single)
        Get
            Return Me._SPFRate
        End Get
        Set(ByVal value As System.Nullable(Of Single))
            If (Me._SPFRate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._SPFRate = value
                Me.SendPropertyChanged("SPFRate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompanyRate", DbType:="Real")>
    Public Property CompanyRate() As System.Nullable(Of Single)
        Get
            Return Me._CompanyRate
        End Get
        Set(ByVal value As System.Nullable(Of Single))
            If (Me._CompanyRate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._CompanyRate = value
                Me.SendPropertyChanged("CompanyRate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayrollDeduct", DbType:="Real")>
    Public Property PayrollDeduct() As System.Nullable(Of Single)
        Get
            Return Me._PayrollDeduct
        End Get
        Set(ByVal value As System.Nullable(Of Single))
            If (Me._PayrollDeduct.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._PayrollDeduct = value
                Me.SendPropertyChanged("PayrollDeduct")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Year", DbType:="Int")>
    Public Property Year() As System.Nullable(Of Integer)
        Get
            Return Me._Year
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._Year.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._Year = value
                Me.SendPropertyChanged("Year")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The database assigns this BigInt identity, and AutoSync OnInsert makes LINQ to SQL copy the
    ''' generated number back into _Id after the insert.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute([Name]:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Long)
            ' A plain Long comparison, since Id is not nullable; before an insert it holds 0.
            If (Me._Id <> value) Then
                Me.SendPropertyChanging()
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>
    Public Property CreateDate() As System.Nullable(Of DateTime)
        Get
            Return Me._CreateDate
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            ' DateTime equality compares ticks only, so two values with the same ticks but a
            ' different Kind count as equal and raise nothing.
            If (Me._CreateDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._CreateDate = value
                Me.SendPropertyChanged("CreateDate")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>
    Public Property ChangedDate() As System.Nullable(Of DateTime)
        Get
            Return Me._ChangedDate
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            If (Me._ChangedDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property

    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' RaiseEvent itself skips the call when no handler is attached.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    ''' <summary>
    ''' A new args object is built on each call because it carries the name of the property that
    ''' changed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
