Option Strict On
Option Explicit On


<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class PR_TimeCardDetails
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _Id As Long
	
	Private _PostID As System.Nullable(Of Long)
	
	Private _DateTimeCard As System.Nullable(Of Date)
	
	Private _DateTimeIn1 As System.Nullable(Of Date)
	
	Private _DateTimeOut1 As System.Nullable(Of Date)
	
	Private _DateTimeIn2 As System.Nullable(Of Date)
	
	Private _DateTimeOut2 As System.Nullable(Of Date)
	
	Private _TotalTime As System.Nullable(Of Integer)
	
	Private _BreakTime As System.Nullable(Of Integer)
	
	Private _RegHours As System.Nullable(Of Integer)
	
	Private _OTHours As System.Nullable(Of Integer)
	
	Private _DTHours As System.Nullable(Of Integer)
	
	Private _PR_TimeCard As System.Data.Linq.EntityRef(Of PR_TimeCard)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostID", DbType:="BigInt")>  _
	Public Property PostID() As System.Nullable(Of Long)
		Get
			Return Me._PostID
		End Get
		Set
			If (Me._PostID.Equals(value) = false) Then
				If Me._PR_TimeCard.HasLoadedOrAssignedValue Then
					Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.SendPropertyChanging
				Me._PostID = value
				Me.SendPropertyChanged("PostID")
			End If

		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateTimeCard", DbType:="DateTime")>  _
	Public Property DateTimeCard() As System.Nullable(Of Date)
		Get
			Return Me._DateTimeCard
		End Get
		Set
			If (Me._DateTimeCard.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DateTimeCard = value
				Me.SendPropertyChanged("DateTimeCard")
			End If

		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateTimeIn1", DbType:="DateTime")>  _
	Public Property DateTimeIn1() As System.Nullable(Of Date)
		Get
			Return Me._DateTimeIn1
		End Get
		Set
			If (Me._DateTimeIn1.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DateTimeIn1 = value
				Me.SendPropertyChanged("DateTimeIn1")
			End If

		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateTimeOut1", DbType:="DateTime")>  _
	Public Property DateTimeOut1() As System.Nullable(Of Date)
		Get
			Return Me._DateTimeOut1
		End Get
		Set
			If (Me._DateTimeOut1.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DateTimeOut1 = value
				Me.SendPropertyChanged("DateTimeOut1")
			End If

		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateTimeIn2", DbType:="DateTime")>  _
	Public Property DateTimeIn2() As System.Nullable(Of Date)
		Get
			Return Me._DateTimeIn2
		End Get
		Set
			If (Me._DateTimeIn2.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DateTimeIn2 = value
				Me.SendPropertyChanged("DateTimeIn2")
			End If

		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateTimeOut2", DbType:="DateTime")>  _
	Public Property DateTimeOut2() As System.Nullable(Of Date)
		Get
			Return Me._DateTimeOut2
		End Get
		Set
			If (Me._DateTimeOut2.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DateTimeOut2 = value
				Me.SendPropertyChanged("DateTimeOut2")
			End If

		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TotalTime", DbType:="Int")>  _
	Public Property TotalTime() As System.Nullable(Of Integer)
		Get
			Return Me._TotalTime
		End Get
		Set
			If (Me._TotalTime.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._TotalTime = value
				Me.SendPropertyChanged("TotalTime")
			End If

		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BreakTime", DbType:="Int")>  _
	Public Property BreakTime() As System.Nullable(Of Integer)
		Get
			Return Me._BreakTime
		End Get
		Set
			If (Me._BreakTime.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._BreakTime = value
				Me.SendPropertyChanged("BreakTime")
			End If

		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RegHours", DbType:="Int")>  _
	Public Property RegHours() As System.Nullable(Of Integer)
		Get
			Return Me._RegHours
		End Get
		Set
			If (Me._RegHours.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._RegHours = value
				Me.SendPropertyChanged("RegHours")
			End If

		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OTHours", DbType:="Int")>  _
	Public Property OTHours() As System.Nullable(Of Integer)
		Get
			Return Me._OTHours
		End Get
		Set
			If (Me._OTHours.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._OTHours = value
				Me.SendPropertyChanged("OTHours")
			End If

		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DTHours", DbType:="Int")>  _
	Public Property DTHours() As System.Nullable(Of Integer)
		Get
			Return Me._DTHours
		End Get
		Set
			If (Me._DTHours.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DTHours = value
				Me.SendPropertyChanged("DTHours")
			End If

		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="TimeCardID", Storage:="_PR_TimeCard", ThisKey:="PostID", OtherKey:="Id", IsForeignKey:=true)>  _
	Public Property PR_TimeCard() As PR_TimeCard
		Get
			Return Me._PR_TimeCard.Entity
		End Get
		Set
			Dim previousValue As PR_TimeCard = Me._PR_TimeCard.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._PR_TimeCard.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._PR_TimeCard.Entity = Nothing
					previousValue.PR_TimeCardDetails.Remove(Me)
				End If
				Me._PR_TimeCard.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.PR_TimeCardDetails.Add(Me)
					Me._PostID = value.Id
				Else
					Me._PostID = CType(Nothing, Global.System.Nullable(Of Long))
				End If
				Me.SendPropertyChanged("PR_TimeCard")
			End If

		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Me.PropertyChangingEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If

	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		If ((Me.PropertyChangedEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End If

	End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class PR_VacationAndSick
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _Id As Long
	
	Private _VacationTime As System.Nullable(Of Boolean)
	
	Private _SelectedYear As System.Nullable(Of Integer)
	
	Private _AllowedAccrue As System.Nullable(Of Boolean)
	
	Private _Value1 As System.Nullable(Of Integer)
	
	Private _Value2 As System.Nullable(Of Integer)
	
	Private _Value3 As System.Nullable(Of Integer)
	
	Private _Value4 As System.Nullable(Of Integer)
	
	Private _Value5 As System.Nullable(Of Integer)
	
	Private _Value6 As System.Nullable(Of Integer)
	
	Private _Value7 As System.Nullable(Of Integer)
	
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangedDate As System.Nullable(Of Date)
	
	Private _EmpID As System.Nullable(Of Long)
	
	Private _PR_EmployeeInfo As System.Data.Linq.EntityRef(Of PR_EmployeeInfo)
	
	Public Sub New()
		MyBase.New
		Me._PR_EmployeeInfo = New System.Data.Linq.EntityRef(Of PR_EmployeeInfo)()
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
			If (Me._Id <> value) Then
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VacationTime", DbType:="Bit")>  _
	Public Property VacationTime() As System.Nullable(Of Boolean)
		Get
			Return Me._VacationTime
		End Get
		Set
			If (Me._VacationTime.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._VacationTime = value
				Me.SendPropertyChanged("VacationTime")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SelectedYear", DbType:="Int")>  _
	Public Property SelectedYear() As System.Nullable(Of Integer)
		Get
			Return Me._SelectedYear
		End Get
		Set
			If (Me._SelectedYear.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._SelectedYear = value
				Me.SendPropertyChanged("SelectedYear")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AllowedAccrue", DbType:="Bit")>  _
	Public Property AllowedAccrue() As System.Nullable(Of Boolean)
		Get
			Return Me._AllowedAccrue
		End Get
		Set
			If (Me._AllowedAccrue.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AllowedAccrue = value
				Me.SendPropertyChanged("AllowedAccrue")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Value1", DbType:="Int")>  _
	Public Property Value1() As System.Nullable(Of Integer)
		Get
			Return Me._Value1
		End Get
		Set
			If (Me._Value1.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Value1 = value
				Me.SendPropertyChanged("Value1")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Value2", DbType:="Int")>  _
	Public Property Value2() As System.Nullable(Of Integer)
		Get
			Return Me._Value2
		End Get
		Set
			If (Me._Value2.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Value2 = value
				Me.SendPropertyChanged("Value2")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Value3", DbType:="Int")>  _
	Public Property Value3() As System.Nullable(Of Integer)
		Get
			Return Me._Value3
		End Get
		Set
			If (Me._Value3.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Value3 = value
				Me.SendPropertyChanged("Value3")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Value4", DbType:="Int")>  _
	Public Property Value4() As System.Nullable(Of Integer)
		Get
			Return Me._Value4
		End Get
		Set
			If (Me._Value4.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Value4 = value
				Me.SendPropertyChanged("Value4")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Value5", DbType:="Int")>  _
	Public Property Value5() As System.Nullable(Of Integer)
		Get
			Return Me._Value5
		End Get
		Set
			If (Me._Value5.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Value5 = value
				Me.SendPropertyChanged("Value5")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Value6", DbType:="Int")>  _
	Public Property Value6() As System.Nullable(Of Integer)
		Get
			Return Me._Value6
		End Get
		Set
			If (Me._Value6.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Value6 = value
				Me.SendPropertyChanged("Value6")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Value7", DbType:="Int")>  _
	Public Property Value7() As System.Nullable(Of Integer)
		Get
			Return Me._Value7
		End Get
		Set
			If (Me._Value7.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Value7 = value
				Me.SendPropertyChanged("Value7")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmpID", DbType:="BigInt")>  _
	Public Property EmpID() As System.Nullable(Of Long)
		Get
			Return Me._EmpID
		End Get
		Set
			If (Me._EmpID.Equals(value) = false) Then
				If (Me._PR_EmployeeInfo.HasLoadedOrAssignedValue OrElse Me._PR_EmployeeInfo.HasLoadedOrAssignedValue) Then
					Throw New Global.System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.SendPropertyChanging
				Me._EmpID = value
				Me.SendPropertyChanged("EmpID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmployeeID", Storage:="_PR_EmployeeInfo", ThisKey:="EmpID,EmpID,EmpID,EmpID", OtherKey:="Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property PR_EmployeeInfo() As PR_EmployeeInfo
		Get
			Return Me._PR_EmployeeInfo.Entity
		End Get
		Set
			Dim previousValue As PR_EmployeeInfo = Me._PR_EmployeeInfo.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._PR_EmployeeInfo.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing) = false) Then
					Me._PR_EmployeeInfo.Entity = Nothing
					previousValue.PR_VacationAndSick.Remove(Me)
				End If
				Me._PR_EmployeeInfo.Entity = value
				If ((value Is Nothing) = false) Then
					value.PR_VacationAndSick.Add(Me)
					Me._EmpID = value.Id
					Me._EmpID = value.Id
					Me._EmpID = value.Id
					Me._EmpID = value.Id
				Else
					Me._EmpID = CType(Nothing,Long?)
					Me._EmpID = CType(Nothing,Long?)
					Me._EmpID = CType(Nothing,Long?)
					Me._EmpID = CType(Nothing,Long?)
				End If
				Me.SendPropertyChanged("PR_EmployeeInfo")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Me.PropertyChangingEvent Is Nothing) = false) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		If ((Me.PropertyChangedEvent Is Nothing) = false) Then
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class
