Option Strict Off
Option Explicit On


<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class PR_W2LocalAndStateAdditionalInfo
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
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

       Partial Private Sub OnCreated()
       End Sub

       Partial Private Sub OnIdChanging(ByVal value As Long)
       End Sub

       Partial Private Sub OnIdChanged()
       End Sub

       Partial Private Sub OnAmount1Changing(ByVal value As System.Nullable(Of Decimal))
       End Sub

       Partial Private Sub OnAmount1Changed()
       End Sub

       Partial Private Sub OnAmount2Changing(ByVal value As System.Nullable(Of Decimal))
       End Sub

       Partial Private Sub OnAmount2Changed()
       End Sub

       Partial Private Sub OnStateFlagChanging(ByVal value As System.Nullable(Of Boolean))
       End Sub

       Partial Private Sub OnStateFlagChanged()
       End Sub

       Partial Private Sub OnStateCodeChanging(ByVal value As String)
       End Sub

       Partial Private Sub OnStateCodeChanged()
       End Sub

       Partial Private Sub OnLocalCodeChanging(ByVal value As String)
       End Sub

       Partial Private Sub OnLocalCodeChanged()
       End Sub

       Partial Private Sub OnCreateDateChanging(ByVal value As System.Nullable(Of Date))
       End Sub

       Partial Private Sub OnCreateDateChanged()
       End Sub

       Partial Private Sub OnChangedDateChanging(ByVal value As System.Nullable(Of Date))
       End Sub

       Partial Private Sub OnChangedDateChanged()
       End Sub

       Partial Private Sub OnIdEmployeeChanging(ByVal value As System.Nullable(Of Long))
       End Sub

       Partial Private Sub OnIdEmployeeChanged()
       End Sub

       Partial Private Sub OnYearChanging(ByVal value As System.Nullable(Of Integer))
       End Sub

       Partial Private Sub OnYearChanged()
       End Sub

       Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

       Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

       Public Sub New()
           MyBase.New()
           OnCreated()
       End Sub

       <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
       Public Property Id() As Long
           Get
               Return Me._Id
           End Get
           Set
               If ((Me._Id = value) _
                   = False) Then
                   Me.OnIdChanging(value)
                   Me.SendPropertyChanging()
                   Me._Id = value
                   Me.SendPropertyChanged("Id")
                   Me.OnIdChanged()
               End If
           End Set
       End Property

       <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount1", DbType:="Decimal(18,2)")>
       Public Property Amount1() As System.Nullable(Of Decimal)
           Get
               Return Me._Amount1
           End Get
           Set
               If (Me._Amount1.Equals(value) = False) Then
                   Me.OnAmount1Changing(value)
                   Me.SendPropertyChanging()
                   Me._Amount1 = value
                   Me.SendPropertyChanged("Amount1")
                   Me.OnAmount1Changed()
               End If
           End Set
       End Property

       <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Amount2", DbType:="Decimal(18,2)")>
       Public Property Amount2() As System.Nullable(Of Decimal)
           Get
               Return Me._Amount2
           End Get
           Set
               If (Me._Amount2.Equals(value) = False) Then
                   Me.OnAmount2Changing(value)
                   Me.SendPropertyChanging()
                   Me._Amount2 = value
                   Me.SendPropertyChanged("Amount2")
                   Me.OnAmount2Changed()
               End If
           End Set
       End Property

       <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateFlag", DbType:="Bit")>
       Public Property StateFlag() As System.Nullable(Of Boolean)
           Get
               Return Me._StateFlag
           End Get
           Set
               If (Me._StateFlag.Equals(value) = False) Then
                   Me.OnStateFlagChanging(value)
                   Me.SendPropertyChanging()
                   Me._StateFlag = value
                   Me.SendPropertyChanged("StateFlag")
                   Me.OnStateFlagChanged()
               End If
           End Set
       End Property

       <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StateCode", DbType:="NVarChar(2)")>
       Public Property StateCode() As String
           Get
               Return Me._StateCode
           End Get
           Set
               If (String.Equals(Me._StateCode, value) = False) Then
                   Me.OnStateCodeChanging(value)
                   Me.SendPropertyChanging()
                   Me._StateCode = value
                   Me.SendPropertyChanged("StateCode")
                   Me.OnStateCodeChanged()
               End If
           End Set
       End Property

       <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LocalCode", DbType:="NVarChar(20)")>
       Public Property LocalCode() As String
           Get
               Return Me._LocalCode
           End Get
           Set
               If (String.Equals(Me._LocalCode, value) = False) Then
                   Me.OnLocalCodeChanging(value)
                   Me.SendPropertyChanging()
                   Me._LocalCode = value
                   Me.SendPropertyChanged("LocalCode")
                   Me.OnLocalCodeChanged()
               End If
           End Set
       End Property

       <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>
       Public Property CreateDate() As System.Nullable(Of Date)
           Get
               Return Me._CreateDate
           End Get
           Set
               If (Me._CreateDate.Equals(value) = False) Then
                   Me.OnCreateDateChanging(value)
                   Me.SendPropertyChanging()
                   Me._CreateDate = value
                   Me.SendPropertyChanged("CreateDate")
                   Me.OnCreateDateChanged()
               End If
           End Set
       End Property

       <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>
       Public Property ChangedDate() As System.Nullable(Of Date)
           Get
               Return Me._ChangedDate
           End Get
           Set
               If (Me._ChangedDate.Equals(value) = False) Then
                   Me.OnChangedDateChanging(value)
                   Me.SendPropertyChanging()
                   Me._ChangedDate = value
                   Me.SendPropertyChanged("ChangedDate")
                   Me.OnChangedDateChanged()
               End If
           End Set
       End Property

       <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idEmployee", Storage:="_IdEmployee", DbType:="BigInt")>
       Public Property IdEmployee() As System.Nullable(Of Long)
           Get
               Return Me._IdEmployee
           End Get
           Set
               If (Me._IdEmployee.Equals(value) = False) Then
                   Me.OnIdEmployeeChanging(value)
                   Me.SendPropertyChanging()
                   Me._IdEmployee = value
                   Me.SendPropertyChanged("IdEmployee")
                   Me.OnIdEmployeeChanged()
               End If
           End Set
       End Property

       <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Year", DbType:="Int")>
       Public Property Year() As System.Nullable(Of Integer)
           Get
               Return Me._Year
           End Get
           Set
               If (Me._Year.Equals(value) = False) Then
                   Me.OnYearChanging(value)
                   Me.SendPropertyChanging()
                   Me._Year = value
                   Me.SendPropertyChanged("Year")
                   Me.OnYearChanged()
               End If
           End Set
       End Property

       Protected Overridable Sub SendPropertyChanging()
           RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
       End Sub

       Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
           RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
       End Sub
   End Class
