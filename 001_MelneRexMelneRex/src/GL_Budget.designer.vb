Option Strict Off
Option Explicit On

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class GL_Budget
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _Id As Long
	
	Private _IdChartOfAccounts As Global.System.Nullable(Of Long)
	
	Private _IdDepartment As Global.System.Nullable(Of Long)
	
	Private _MonthlyAmount As Global.System.Nullable(Of Decimal)
	
	Private _YearlyAmount As Global.System.Nullable(Of Decimal)
	
	Private _Year As Global.System.Nullable(Of Integer)
	
	Private _Month As Global.System.Nullable(Of Integer)
	
	Private _GL_ChartOfAccounts As Global.System.Data.Linq.EntityRef(Of GL_ChartOfAccounts)
	
	Private _Main_Departments As Global.System.Data.Linq.EntityRef(Of Main_Departments)
	
	Public Sub New()
		MyBase.New
		Me._GL_ChartOfAccounts = CType(Nothing,Global.System.Data.Linq.EntityRef(Of GL_ChartOfAccounts))
		Me._Main_Departments = CType(Nothing,Global.System.Data.Linq.EntityRef(Of Main_Departments))
		OnCreated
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idChartOfAccounts", Storage:="_IdChartOfAccounts", DbType:="BigInt")>  _
	Public Property IdChartOfAccounts() As Global.System.Nullable(Of Long)
		Get
			Return Me._IdChartOfAccounts
		End Get
		Set
			If (Me._IdChartOfAccounts.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IdChartOfAccounts = value
				Me.SendPropertyChanged("IdChartOfAccounts")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idDepartment", Storage:="_IdDepartment", DbType:="BigInt")>  _
	Public Property IdDepartment() As Global.System.Nullable(Of Long)
		Get
			Return Me._IdDepartment
		End Get
		Set
			If (Me._IdDepartment.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IdDepartment = value
				Me.SendPropertyChanged("IdDepartment")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MonthlyAmount", DbType:="Decimal(18,2)")>  _
	Public Property MonthlyAmount() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._MonthlyAmount
		End Get
		Set
			If (Me._MonthlyAmount.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._MonthlyAmount = value
				Me.SendPropertyChanged("MonthlyAmount")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_YearlyAmount", DbType:="Decimal(18,2)")>  _
	Public Property YearlyAmount() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._YearlyAmount
		End Get
		Set
			If (Me._YearlyAmount.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._YearlyAmount = value
				Me.SendPropertyChanged("YearlyAmount")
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
				Me.SendPropertyChanging
				Me._Year = value
				Me.SendPropertyChanged("Year")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Month", DbType:="Int")>  _
	Public Property Month() As Global.System.Nullable(Of Integer)
		Get
			Return Me._Month
		End Get
		Set
			If (Me._Month.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Month = value
				Me.SendPropertyChanged("Month")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ChartOfAccountsId", Storage:="_GL_ChartOfAccounts", ThisKey:="IdChartOfAccounts,IdChartOfAccounts,IdChartOfAccounts", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
		Get
			Return Me._GL_ChartOfAccounts.Entity
		End Get
		Set
			Dim previousValue As GL_ChartOfAccounts = Me._GL_ChartOfAccounts.Entity
			If (Not (previousValue Is value) OrElse (Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If (Not (previousValue) Is Nothing) Then
					Me._GL_ChartOfAccounts.Entity = Nothing
					previousValue.GL_Budget.Remove(Me)
				End If
				Me._GL_ChartOfAccounts.Entity = value
				If (Not (value) Is Nothing) Then
					value.GL_Budget.Add(Me)
					Me._IdChartOfAccounts = value.Id
				Else
					Me._IdChartOfAccounts = CType(Nothing,Global.System.Nullable(Of Long))
				End If
				Me.SendPropertyChanged("GL_ChartOfAccounts")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DepartmentID", Storage:="_Main_Departments", ThisKey:="IdDepartment,IdDepartment,IdDepartment,IdDepartment,IdDepartment", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property Main_Departments() As Main_Departments
		Get
			Return Me._Main_Departments.Entity
		End Get
		Set
			Dim previousValue As Main_Departments = Me._Main_Departments.Entity
			If (Not (previousValue Is value) OrElse (Me._Main_Departments.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If (Not (previousValue) Is Nothing) Then
					Me._Main_Departments.Entity = Nothing
					previousValue.GL_Budget.Remove(Me)
				End If
				Me._Main_Departments.Entity = value
				If (Not (value) Is Nothing) Then
					value.GL_Budget.Add(Me)
					Me._IdDepartment = value.Id
				Else
					Me._IdDepartment = CType(Nothing,Global.System.Nullable(Of Long))
				End If
				Me.SendPropertyChanged("Main_Departments")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, GL_Budget.emptyChangingEventArgs)
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
	End Sub
	
	Partial Private Sub OnCreated()
	End Sub
End Class
