' Maps one table row to a LINQ to SQL entity holding a rate, a year, a state code and related
' columns, and announces every edit through change events. Each setter compares the incoming value
' with its backing field and returns quietly when they match. On a real change, it runs the
' property's OnXChanging partial hook, raises PropertyChanging, stores the value, raises
' PropertyChanged with the property name, then runs OnXChanged. The class has no associations, so
' no setter touches another field or object.
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class PR_StateTaxes
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	''' <summary>
	''' Shared by all instances and every property. The empty name tells PropertyChanging listeners
	''' only that this object is about to change.
	''' </summary>
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	''' <summary>
	''' Stored as SmallInt, so database values fit in a Short. Nothing stands for a NULL column.
	''' </summary>
	Private _PosID As Global.System.Nullable(Of Short)
	
	''' <summary>
	''' Backs a Real column, which is single precision. A rate such as 0.0725 is kept only to
	''' roughly seven significant digits.
	''' </summary>
	Private _Rate As Global.System.Nullable(Of Single)
	
	Private _Year As Global.System.Nullable(Of Integer)
	
	Private _State As String
	
	''' <summary>
	''' Bit column that may also be NULL, so it has three states: True, False and Nothing.
	''' </summary>
	Private _Percent As Global.System.Nullable(Of Boolean)
	
	Private _Id As Long
	
	Private _CreateDate As Global.System.Nullable(Of Date)
	
	Private _ChangedDate As Global.System.Nullable(Of Date)
	
	#Region "Extensibility Method Definitions"
	Partial Private Sub OnLoaded()
	End Sub
	
	Partial Private Sub OnValidate(ByVal action As System.Data.Linq.ChangeAction)
	End Sub
	
	Partial Private Sub OnCreated()
	End Sub
	
	Partial Private Sub OnPosIDChanging(ByVal value As Global.System.Nullable(Of Short))
	End Sub
	
	Partial Private Sub OnPosIDChanged()
	End Sub
	
	Partial Private Sub OnRateChanging(ByVal value As Global.System.Nullable(Of Single))
	End Sub
	
	Partial Private Sub OnRateChanged()
	End Sub
	
	Partial Private Sub OnYearChanging(ByVal value As Global.System.Nullable(Of Integer))
	End Sub
	
	Partial Private Sub OnYearChanged()
	End Sub
	
	Partial Private Sub OnStateChanging(ByVal value As String)
	End Sub
	
	Partial Private Sub OnStateChanged()
	End Sub
	
	Partial Private Sub OnPercentChanging(ByVal value As Global.System.Nullable(Of Boolean))
	End Sub
	
	Partial Private Sub OnPercentChanged()
	End Sub
	
	Partial Private Sub OnIdChanging(ByVal value As Long)
	End Sub
	
	Partial Private Sub OnIdChanged()
	End Sub
	
	Partial Private Sub OnCreateDateChanging(ByVal value As Global.System.Nullable(Of Date))
	End Sub
	
	Partial Private Sub OnCreateDateChanged()
	End Sub
	
	Partial Private Sub OnChangedDateChanging(ByVal value As Global.System.Nullable(Of Date))
	End Sub
	
	Partial Private Sub OnChangedDateChanged()
	End Sub
	#End Region
	
	''' <summary>
	''' Only the OnCreated hook runs here. All fields keep their defaults, so the nullable columns
	''' start as Nothing and Id starts at 0.
	''' </summary>
	Public Sub New()
		MyBase.New
		Me.OnCreated
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PosID", DbType:="SmallInt")>  _
	Public Property PosID() As Global.System.Nullable(Of Short)
		Get
			Return Me._PosID
		End Get
		Set
			' Nullable(Of Short).Equals gives True for two Nothing values and for equal numbers.
			' Only a real difference, such as Nothing to 3 or 3 to 4, passes on to the hooks and
			' events.
			If (Me._PosID.Equals(value) = false) Then
				Me.OnPosIDChanging(value)
				Me.SendPropertyChanging
				Me._PosID = value
				Me.SendPropertyChanged("PosID")
				Me.OnPosIDChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Rate", DbType:="Real")>  _
	Public Property Rate() As Global.System.Nullable(Of Single)
		Get
			Return Me._Rate
		End Get
		Set
			If (Me._Rate.Equals(value) = false) Then
				Me.OnRateChanging(value)
				Me.SendPropertyChanging
				Me._Rate = value
				Me.SendPropertyChanged("Rate")
				Me.OnRateChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Year", DbType:="Int")>  _
	Public Property Year() As Global.System.Nullable(Of Integer)
		Get
			Return Me._Year
		End Get
		Set
			If (Me._Year.Equals(value) = false) Then
				Me.OnYearChanging(value)
				Me.SendPropertyChanging
				Me._Year = value
				Me.SendPropertyChanged("Year")
				Me.OnYearChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_State", DbType:="NVarChar(2)")>  _
	Public Property State() As String
		Get
			Return Me._State
		End Get
		Set
			' The comparison is ordinal and case-sensitive. "ny" replacing "NY" counts as a
			' change, and so does "" replacing Nothing.
			If (String.Equals(Me._State, value) = false) Then
				Me.OnStateChanging(value)
				Me.SendPropertyChanging
				Me._State = value
				Me.SendPropertyChanged("State")
				Me.OnStateChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Percent", DbType:="Bit")>  _
	Public Property Percent() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._Percent
		End Get
		Set
			If (Me._Percent.Equals(value) = false) Then
				Me.OnPercentChanging(value)
				Me.SendPropertyChanging
				Me._Percent = value
				Me.SendPropertyChanged("Percent")
				Me.OnPercentChanged
			End If
		End Set
	End Property
	
	''' <summary>
	''' Identity primary key filled in by the database. After an insert, AutoSync.OnInsert copies
	''' the generated number back, so Id stays 0 on a new object until it has been saved.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
			' Plain Long comparison, since the key is never Nothing.
			If ((Me._Id = value)  _
						= false) Then
				Me.OnIdChanging(value)
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
				Me.OnIdChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As Global.System.Nullable(Of Date)
		Get
			Return Me._CreateDate
		End Get
		Set
			' The hook runs before PropertyChanging, and the field is overwritten only after that
			' event, so both still see the old date.
			If (Me._CreateDate.Equals(value) = false) Then
				Me.OnCreateDateChanging(value)
				Me.SendPropertyChanging
				Me._CreateDate = value
				Me.SendPropertyChanged("CreateDate")
				Me.OnCreateDateChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
	Public Property ChangedDate() As Global.System.Nullable(Of Date)
		Get
			Return Me._ChangedDate
		End Get
		Set
			If (Me._ChangedDate.Equals(value) = false) Then
				Me.OnChangedDateChanging(value)
				Me.SendPropertyChanging
				Me._ChangedDate = value
				Me.SendPropertyChanged("ChangedDate")
				Me.OnChangedDateChanged
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' Every property routes its pre-change notice through here. Because the method is Overridable,
	''' a subclass can alter how that notice is raised.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	''' <summary>
	''' Fresh arguments carry the exact property name, such as "Rate", so a listener can react to
	''' that one column.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
	End Sub
End Class
