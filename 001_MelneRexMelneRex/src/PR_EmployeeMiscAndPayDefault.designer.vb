Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions
Imports System.ComponentModel


<Table()>  _
Partial Public Class PR_EmployeeMiscDefault
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _EmpID As System.Nullable(Of Long)
	
	Private _DedTypeID As System.Nullable(Of Long)
	
	Private _Amount As System.Nullable(Of Decimal)
	
	Private _Balance As System.Nullable(Of Decimal)
	
	Private _DecreasePay As System.Nullable(Of Boolean)
	
	Private _Id As Long
	
	Private _MiscType As System.Nullable(Of Short)
	
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangedDate As System.Nullable(Of Date)
	
	Private _PR_Descriptions As EntityRef(Of PR_Descriptions)
	
	Private _PR_EmployeeInfo As EntityRef(Of PR_EmployeeInfo)
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	Partial Private Sub OnCreated()
	End Sub
	Partial Private Sub OnEmpIDChanging(ByVal value As System.Nullable(Of Long))
	End Sub
	Partial Private Sub OnEmpIDChanged()
	End Sub
	Partial Private Sub OnDedTypeIDChanging(ByVal value As System.Nullable(Of Long))
	End Sub
	Partial Private Sub OnDedTypeIDChanged()
	End Sub
	Partial Private Sub OnAmountChanging(ByVal value As System.Nullable(Of Decimal))
	End Sub
	Partial Private Sub OnAmountChanged()
	End Sub
	Partial Private Sub OnBalanceChanging(ByVal value As System.Nullable(Of Decimal))
	End Sub
	Partial Private Sub OnBalanceChanged()
	End Sub
	Partial Private Sub OnDecreasePayChanging(ByVal value As System.Nullable(Of Boolean))
	End Sub
	Partial Private Sub OnDecreasePayChanged()
	End Sub
	Partial Private Sub OnIdChanging(ByVal value As Long)
	End Sub
	Partial Private Sub OnIdChanged()
	End Sub
	Partial Private Sub OnMiscTypeChanging(ByVal value As System.Nullable(Of Short))
	End Sub
	Partial Private Sub OnMiscTypeChanged()
	End Sub
	Partial Private Sub OnCreateDateChanging(ByVal value As System.Nullable(Of Date))
	End Sub
	Partial Private Sub OnCreateDateChanged()
	End Sub
	Partial Private Sub OnChangedDateChanging(ByVal value As System.Nullable(Of Date))
	End Sub
	Partial Private Sub OnChangedDateChanged()
	End Sub
	
	Public Sub New()
		MyBase.New
		Me.OnCreated
	End Sub
	
	<Column(Storage:="_EmpID", DbType:="BigInt")>  _
	Public Property EmpID() As System.Nullable(Of Long)
		Get
			Return Me._EmpID
		End Get
		Set
			If (Me._EmpID.Equals(value) = false) Then
				Me.OnEmpIDChanging(value)
				Me.SendPropertyChanging
				Me._EmpID = value
				Me.SendPropertyChanged("EmpID")
				Me.OnEmpIDChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_DedTypeID", DbType:="BigInt")>  _
	Public Property DedTypeID() As System.Nullable(Of Long)
		Get
			Return Me._DedTypeID
		End Get
		Set
			If (Me._DedTypeID.Equals(value) = false) Then
				Me.OnDedTypeIDChanging(value)
				Me.SendPropertyChanging
				Me._DedTypeID = value
				Me.SendPropertyChanged("DedTypeID")
				Me.OnDedTypeIDChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_Amount", DbType:="Decimal(18,2)")>  _
	Public Property Amount() As System.Nullable(Of Decimal)
		Get
			Return Me._Amount
		End Get
		Set
			If (Me._Amount.Equals(value) = false) Then
				Me.OnAmountChanging(value)
				Me.SendPropertyChanging
				Me._Amount = value
				Me.SendPropertyChanged("Amount")
				Me.OnAmountChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_Balance", DbType:="Decimal(18,2)")>  _
	Public Property Balance() As System.Nullable(Of Decimal)
		Get
			Return Me._Balance
		End Get
		Set
			If (Me._Balance.Equals(value) = false) Then
				Me.OnBalanceChanging(value)
				Me.SendPropertyChanging
				Me._Balance = value
				Me.SendPropertyChanged("Balance")
				Me.OnBalanceChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_DecreasePay", DbType:="Bit")>  _
	Public Property DecreasePay() As System.Nullable(Of Boolean)
		Get
			Return Me._DecreasePay
		End Get
		Set
			If (Me._DecreasePay.Equals(value) = false) Then
				Me.OnDecreasePayChanging(value)
				Me.SendPropertyChanging
				Me._DecreasePay = value
				Me.SendPropertyChanged("DecreasePay")
				Me.OnDecreasePayChanged
			End If
		End Set
	End Property
	
	<Column(Name:="id", Storage:="_Id", DbType:="BigInt NOT NULL IDENTITY", AutoSync:=AutoSync.OnInsert, IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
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
	
	<Column(Storage:="_MiscType", DbType:="SmallInt")>  _
	Public Property MiscType() As System.Nullable(Of Short)
		Get
			Return Me._MiscType
		End Get
		Set
			If (Me._MiscType.Equals(value) = false) Then
				Me.OnMiscTypeChanging(value)
				Me.SendPropertyChanging
				Me._MiscType = value
				Me.SendPropertyChanged("MiscType")
				Me.OnMiscTypeChanged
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
				Me.OnCreateDateChanging(value)
				Me.SendPropertyChanging
				Me._CreateDate = value
				Me.SendPropertyChanged("CreateDate")
				Me.OnCreateDateChanged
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
				Me.OnChangedDateChanging(value)
				Me.SendPropertyChanging
				Me._ChangedDate = value
				Me.SendPropertyChanged("ChangedDate")
				Me.OnChangedDateChanged
			End If
		End Set
	End Property
	
	<Association(Name:="DescriptionID", Storage:="_PR_Descriptions", ThisKey:="DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID", OtherKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property PR_Descriptions() As PR_Descriptions
		Get
			Return Me._PR_Descriptions.Entity
		End Get
		Set
			Dim previousValue as PR_Descriptions = Me._PR_Descriptions.Entity
			' This also runs when the reference was never loaded or assigned, so assigning the
			' same value, even Nothing, still marks the reference as assigned and raises events.
			If (Not (object.Equals(previousValue, value)) OrElse (Me._PR_Descriptions.HasLoadedOrAssignedValue = false))  Then
				Me.SendPropertyChanging
				' The reference is cleared before the row leaves the old description's list, so it
				' no longer points at the old description while that list changes.
				If (Not (previousValue) Is Nothing)  Then
					Me._PR_Descriptions.Entity = Nothing
					previousValue.PR_EmployeeMiscDefault.Remove(Me)
				End If
				Me._PR_Descriptions.Entity = value
				If (Not (value) Is Nothing)  Then
					value.PR_EmployeeMiscDefault.Add(Me)
					' The key field is written directly rather than through DedTypeID, because
					' that setter throws once the reference holds a value, which it does after the
					' line above.
					Me._DedTypeID = CType(value.Id,Long)
				Else
					' Clearing the link also sets the key to null.
					Me._DedTypeID = CType(Nothing,System.Nullable(Of Long))
				End If
				Me.SendPropertyChanged("PR_Descriptions")
			End If
		End Set
	End Property
	
	<Association(Name:="EmpID", Storage:="_PR_EmployeeInfo", ThisKey:="EmpID,EmpID,EmpID,EmpID", OtherKey:="Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property PR_EmployeeInfo() As PR_EmployeeInfo
		Get
			Return Me._PR_EmployeeInfo.Entity
		End Get
		Set
			Dim previousValue as PR_EmployeeInfo = Me._PR_EmployeeInfo.Entity
			' Same rules as PR_Descriptions: unassigned references always run, and the old
			' employee's list is updated before the new one.
			If (Not (object.Equals(previousValue, value)) OrElse (Me._PR_EmployeeInfo.HasLoadedOrAssignedValue = false))  Then
				Me.SendPropertyChanging
				If (Not (previousValue) Is Nothing)  Then
					Me._PR_EmployeeInfo.Entity = Nothing
					previousValue.PR_EmployeeMiscDefault.Remove(Me)
				End If
				Me._PR_EmployeeInfo.Entity = value
				If (Not (value) Is Nothing)  Then
					value.PR_EmployeeMiscDefault.Add(Me)
					Me._EmpID = CType(value.Id,Long)
				Else
					Me._EmpID = CType(Nothing,System.Nullable(Of Long))
				End If
				' Only the association name is announced here, although EmpID changed too.
				Me.SendPropertyChanged("PR_EmployeeInfo")
			End If
		End Set
	End Property
	
	<Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	<Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub
End Class

<Table()>  _
Partial Public Class PR_EmployeePayDefault
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _EmpID As System.Nullable(Of Long)
	
	Private _PayMethod As String
	
	Private _PayID As System.Nullable(Of Long)
	
	Private _Rate As System.Nullable(Of Single)
	
	Private _RegHours As System.Nullable(Of Integer)
	
	Private _DeptID As System.Nullable(Of Long)
	
	Private _OTHours As System.Nullable(Of Integer)
	
	Private _DTHours As System.Nullable(Of Integer)
	
	Private _Id As Long
	
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangedDate As System.Nullable(Of Date)
	
	Private _Main_Departments As EntityRef(Of Main_Departments)
	
	Private _PR_Descriptions As EntityRef(Of PR_Descriptions)
	
	Private _PR_EmployeeInfo As EntityRef(Of PR_EmployeeInfo)
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	Partial Private Sub OnCreated()
	End Sub
	Partial Private Sub OnEmpIDChanging(ByVal value As System.Nullable(Of Long))
	End Sub
	Partial Private Sub OnEmpIDChanged()
	End Sub
	Partial Private Sub OnPayMethodChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnPayMethodChanged()
	End Sub
	Partial Private Sub OnPayIDChanging(ByVal value As System.Nullable(Of Long))
	End Sub
	Partial Private Sub OnPayIDChanged()
	End Sub
	Partial Private Sub OnRateChanging(ByVal value As System.Nullable(Of Single))
	End Sub
	Partial Private Sub OnRateChanged()
	End Sub
	Partial Private Sub OnRegHoursChanging(ByVal value As System.Nullable(Of Integer))
	End Sub
	Partial Private Sub OnRegHoursChanged()
	End Sub
	Partial Private Sub OnDeptIDChanging(ByVal value As System.Nullable(Of Long))
	End Sub
	Partial Private Sub OnDeptIDChanged()
	End Sub
	Partial Private Sub OnOTHoursChanging(ByVal value As System.Nullable(Of Integer))
	End Sub
	Partial Private Sub OnOTHoursChanged()
	End Sub
	Partial Private Sub OnDTHoursChanging(ByVal value As System.Nullable(Of Integer))
	End Sub
	Partial Private Sub OnDTHoursChanged()
	End Sub
	Partial Private Sub OnIdChanging(ByVal value As Long)
	End Sub
	Partial Private Sub OnIdChanged()
	End Sub
	Partial Private Sub OnCreateDateChanging(ByVal value As System.Nullable(Of Date))
	End Sub
	Partial Private Sub OnCreateDateChanged()
	End Sub
	Partial Private Sub OnChangedDateChanging(ByVal value As System.Nullable(Of Date))
	End Sub
	Partial Private Sub OnChangedDateChanged()
	End Sub
	
	Public Sub New()
		MyBase.New
		Me.OnCreated
	End Sub
	
	<Column(Storage:="_EmpID", DbType:="BigInt")>  _
	Public Property EmpID() As System.Nullable(Of Long)
		Get
			Return Me._EmpID
		End Get
		Set
			If (Me._EmpID.Equals(value) = false) Then
				Me.OnEmpIDChanging(value)
				Me.SendPropertyChanging
				Me._EmpID = value
				Me.SendPropertyChanged("EmpID")
				Me.OnEmpIDChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_PayMethod", DbType:="NVarChar(1)")>  _
	Public Property PayMethod() As String
		Get
			Return Me._PayMethod
		End Get
		Set
			If (String.Equals(Me._PayMethod, value) = false) Then
				Me.OnPayMethodChanging(value)
				Me.SendPropertyChanging
				Me._PayMethod = value
				Me.SendPropertyChanged("PayMethod")
				Me.OnPayMethodChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_PayID", DbType:="BigInt")>  _
	Public Property PayID() As System.Nullable(Of Long)
		Get
			Return Me._PayID
		End Get
		Set
			If (Me._PayID.Equals(value) = false) Then
				Me.OnPayIDChanging(value)
				Me.SendPropertyChanging
				Me._PayID = value
				Me.SendPropertyChanged("PayID")
				Me.OnPayIDChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_Rate", DbType:="Real")>  _
	Public Property Rate() As System.Nullable(Of Single)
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
	
	<Column(Storage:="_RegHours", DbType:="Int")>  _
	Public Property RegHours() As System.Nullable(Of Integer)
		Get
			Return Me._RegHours
		End Get
		Set
			If (Me._RegHours.Equals(value) = false) Then
				Me.OnRegHoursChanging(value)
				Me.SendPropertyChanging
				Me._RegHours = value
				Me.SendPropertyChanged("RegHours")
				Me.OnRegHoursChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_DeptID", DbType:="BigInt")>  _
	Public Property DeptID() As System.Nullable(Of Long)
		Get
			Return Me._DeptID
		End Get
		Set
			If (Me._DeptID.Equals(value) = false) Then
				Me.OnDeptIDChanging(value)
				Me.SendPropertyChanging
				Me._DeptID = value
				Me.SendPropertyChanged("DeptID")
				Me.OnDeptIDChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_OTHours", DbType:="Int")>  _
	Public Property OTHours() As System.Nullable(Of Integer)
		Get
			Return Me._OTHours
		End Get
		Set
			If (Me._OTHours.Equals(value) = false) Then
				Me.OnOTHoursChanging(value)
				Me.SendPropertyChanging
				Me._OTHours = value
				Me.SendPropertyChanged("OTHours")
				Me.OnOTHoursChanged
			End If
		End Set
	End Property
	
	<Column(Storage:="_DTHours", DbType:="Int")>  _
	Public Property DTHours() As System.Nullable(Of Integer)
		Get
			Return Me._DTHours
		End Get
		Set
			If (Me._DTHours.Equals(value) = false) Then
				Me.OnDTHoursChanging(value)
				Me.SendPropertyChanging
				Me._DTHours = value
				Me.SendPropertyChanged("DTHours")
				Me.OnDTHoursChanged
			End If
		End Set
	End Property
	
	<Column(Name:="id", Storage:="_Id", DbType:="BigInt NOT NULL IDENTITY", AutoSync:=AutoSync.OnInsert, IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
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
	
	<Column(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As System.Nullable(Of Date)
		Get
			Return Me._CreateDate
		End Get
		Set
			If (Me._CreateDate.Equals(value) = false) Then
				Me.OnCreateDateChanging(value)
				Me.SendPropertyChanging
				Me._CreateDate = value
				Me.SendPropertyChanged("CreateDate")
				Me.OnCreateDateChanged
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
				Me.OnChangedDateChanging(value)
				Me.SendPropertyChanging
				Me._ChangedDate = value
				Me.SendPropertyChanged("ChangedDate")
				Me.OnChangedDateChanged
			End If
		End Set
	End Property
	
	<Association(Name:="DepartmentID", Storage:="_Main_Departments", ThisKey:="DeptID,DeptID,DeptID,DeptID,DeptID", OtherKey:="Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property Main_Departments() As Main_Departments
		Get
			Return Me._Main_Departments.Entity
		End Get
		Set
			Dim previousValue As Main_Departments = Me._Main_Departments.Entity
			' The second test lets the setter run even when the value is unchanged but the
			' reference was never loaded or assigned. So assigning Nothing to a fresh record
			' still marks the reference assigned and clears DeptID.
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Main_Departments.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					' The reference is cleared before the record leaves the old department's
					' collection, so during that removal this record points to no department.
					Me._Main_Departments.Entity = Nothing
					previousValue.PR_EmployeePayDefault.Remove(Me)
				End If
				' The new entity is stored before joining its collection and before the key is
				' copied, so all three agree by the time the changed event fires.
				Me._Main_Departments.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.PR_EmployeePayDefault.Add(Me)
					' The backing field is written directly because the DeptID setter would
					' throw now that the reference holds an assigned value. Assigning a
					' department whose Id is 7 leaves DeptID at 7.
					Me._DeptID = value.Id
					Me._DeptID = value.Id
					Me._DeptID = value.Id
					Me._DeptID = value.Id
					Me._DeptID = value.Id
				Else
					' With no department, the key is cleared to Nothing rather than left at
					' the old department's Id.
					Me._DeptID = New Nullable(Of Long)()
					Me._DeptID = New Nullable(Of Long)()
					Me._DeptID = New Nullable(Of Long)()
					Me._DeptID = New Nullable(Of Long)()
					Me._DeptID = New Nullable(Of Long)()
				End If
				' Only the reference name is reported here; no separate DeptID change is
				' raised even though the key changed.
				Me.SendPropertyChanged("Main_Departments")
			End If
		End Set
	End Property
	
	<Association(Name:="DescriptionID", Storage:="_PR_Descriptions", ThisKey:="PayID,PayID,PayID,PayID,PayID,PayID,PayID,PayID,PayID", OtherKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property PR_Descriptions() As PR_Descriptions
		Get
			Return Me._PR_Descriptions.Entity
		End Get
		Set
			Dim previousValue As PR_Descriptions = Me._PR_Descriptions.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._PR_Descriptions.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._PR_Descriptions.Entity = Nothing
					previousValue.PR_EmployeePayDefault.Remove(Me)
				End If
				Me._PR_Descriptions.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.PR_EmployeePayDefault.Add(Me)
					' Writes the backing field directly for the same reason as DeptID above; a
					' description with Id 12 leaves PayID at 12.
					Me._PayID = value.Id
					Me._PayID = value.Id
					Me._PayID = value.Id
					Me._PayID = value.Id
					Me._PayID = value.Id
					Me._PayID = value.Id
					Me._PayID = value.Id
					Me._PayID = value.Id
					Me._PayID = value.Id
				Else
					Me._PayID = New Nullable(Of Long)()
					Me._PayID = New Nullable(Of Long)()
					Me._PayID = New Nullable(Of Long)()
					Me._PayID = New Nullable(Of Long)()
					Me._PayID = New Nullable(Of Long)()
					Me._PayID = New Nullable(Of Long)()
					Me._PayID = New Nullable(Of Long)()
					Me._PayID = New Nullable(Of Long)()
					Me._PayID = New Nullable(Of Long)()
				End If
				Me.SendPropertyChanged("PR_Descriptions")
			End If
		End Set
	End Property
	
	<Association(Name:="EmpID", Storage:="_PR_EmployeeInfo", ThisKey:="EmpID,EmpID,EmpID,EmpID", OtherKey:="Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property PR_EmployeeInfo() As PR_EmployeeInfo
		Get
			Return Me._PR_EmployeeInfo.Entity
		End Get
		Set
			Dim previousValue As PR_EmployeeInfo = Me._PR_EmployeeInfo.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._PR_EmployeeInfo.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._PR_EmployeeInfo.Entity = Nothing
					previousValue.PR_EmployeePayDefault.Remove(Me)
				End If
				Me._PR_EmployeeInfo.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.PR_EmployeePayDefault.Add(Me)
					' Writes the backing field directly because the EmpID setter would throw
					' once this reference is assigned.
					Me._EmpID = value.Id
					Me._EmpID = value.Id
					Me._EmpID = value.Id
					Me._EmpID = value.Id
				Else
					Me._EmpID = New Nullable(Of Long)()
					Me._EmpID = New Nullable(Of Long)()
					Me._EmpID = New Nullable(Of Long)()
					Me._EmpID = New Nullable(Of Long)()
				End If
				Me.SendPropertyChanged("PR_EmployeeInfo")
			End If
		End Set
	End Property
	
	<Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	<Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub
End Class
