Option Strict Off
Option Explicit On

<global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class PR_DirectDepositInfo
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _ABANumber As String
	
	Private _AccountNumber As String
	
	Private _Savings As System.Nullable(Of Boolean)
	
	Private _EmpID As System.Nullable(Of Long)
	
	Private _Id As Long
	
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangedDate As System.Nullable(Of Date)
	
	Private _ActiveAccount As System.Nullable(Of Boolean)
	
	Private _AmountOrPercentage As System.Nullable(Of Decimal)
	
	Private _PercentageDirectDeposit As System.Nullable(Of Boolean)
	
	Private _PR_EmployeeInfo As System.Data.Linq.EntityRef(Of PR_EmployeeInfo)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ABANumber", DbType:="NVarChar(40)")>  _
	Public Property ABANumber() As String
		Get
			Return Me._ABANumber
		End Get
		Set
			If (String.Equals(Me._ABANumber, value) = false) Then
				Me.SendPropertyChanging
				Me._ABANumber = value
				Me.SendPropertyChanged("ABANumber")
			End If
		End Set
	End Property
	
	<global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountNumber", DbType:="NVarChar(50)")>  _
	Public Property AccountNumber() As String
		Get
			Return Me._AccountNumber
		End Get
		Set
			If (String.Equals(Me._AccountNumber, value) = false) Then
				Me.SendPropertyChanging
				Me._AccountNumber = value
				Me.SendPropertyChanged("AccountNumber")
			End If
		End Set
	End Property
	
	<global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Savings", DbType:="Bit")>  _
	Public Property Savings() As System.Nullable(Of Boolean)
		Get
			Return Me._Savings
		End Get
		Set
			If (Me._Savings.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Savings = value
				Me.SendPropertyChanged("Savings")
			End If
		End Set
	End Property
	
	<global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmpID", DbType:="BigInt")>  _
	Public Property EmpID() As System.Nullable(Of Long)
		Get
			Return Me._EmpID
		End Get
		Set
			If (Me._EmpID.Equals(value) = false) Then
				If Me._PR_EmployeeInfo.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._EmpID = value
				Me.SendPropertyChanged("EmpID")
			End If
		End Set
	End Property
	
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
	
	<global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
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
	
	<global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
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
	
	<global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActiveAccount", DbType:="Bit")>  _
	Public Property ActiveAccount() As System.Nullable(Of Boolean)
		Get
			Return Me._ActiveAccount
		End Get
		Set
			If (Me._ActiveAccount.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ActiveAccount = value
				Me.SendPropertyChanged("ActiveAccount")
			End If
		End Set
	End Property
	
	<global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AmountOrPercentage", DbType:="Decimal(18,2)")>  _
	Public Property AmountOrPercentage() As System.Nullable(Of Decimal)
		Get
			Return Me._AmountOrPercentage
		End Get
		Set
			If (Me._AmountOrPercentage.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AmountOrPercentage = value
				Me.SendPropertyChanged("AmountOrPercentage")
			End If
		End Set
	End Property
	
	<global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PercentageDirectDeposit", DbType:="Bit")>  _
	Public Property PercentageDirectDeposit() As System.Nullable(Of Boolean)
		Get
			Return Me._PercentageDirectDeposit
		End Get
		Set
			If (Me._PercentageDirectDeposit.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PercentageDirectDeposit = value
				Me.SendPropertyChanged("PercentageDirectDeposit")
			End If
		End Set
	End Property
	
	<global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmpID", Storage:="_PR_EmployeeInfo", ThisKey:="EmpID,EmpID,EmpID,EmpID", OtherKey:="Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property PR_EmployeeInfo() As PR_EmployeeInfo
		Get
			Return Me._PR_EmployeeInfo.Entity
		End Get
		Set
			Dim previousValue As PR_EmployeeInfo = Me._PR_EmployeeInfo.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._PR_EmployeeInfo.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If (Not (previousValue) Is Nothing) Then
					Me._PR_EmployeeInfo.Entity = Nothing
					previousValue.PR_DirectDepositInfo.Remove(Me)
				End If
				Me._PR_EmployeeInfo.Entity = value
				If (Not (value) Is Nothing) Then
					value.PR_DirectDepositInfo.Add(Me)
					Me._EmpID = value.Id
					Me._EmpID = value.Id
					Me._EmpID = value.Id
					Me._EmpID = value.Id
				Else
					Me._EmpID = CType(Nothing, System.Nullable(Of Long))
					Me._EmpID = CType(Nothing, System.Nullable(Of Long))
					Me._EmpID = CType(Nothing, System.Nullable(Of Long))
					Me._EmpID = CType(Nothing, System.Nullable(Of Long))
				End If
				Me.SendPropertyChanged("PR_EmployeeInfo")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If (Not (Me.PropertyChangingEvent) Is Nothing) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class
