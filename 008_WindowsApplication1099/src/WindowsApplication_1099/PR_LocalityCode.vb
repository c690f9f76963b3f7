' Maps a locality tax code row to LINQ to SQL, holding its scalar columns and six collections of
' related child rows. Each scalar setter skips equal values; otherwise it raises PropertyChanging,
' stores the value, then raises PropertyChanged with the property name, which is how change
' tracking learns the object was edited. The collections are EntitySets built in the constructor
' with attach and detach callbacks. When a child is added to a set, the matching attach callback
' points the child's reference back at this instance. When a child is removed, the detach callback
' clears that reference, so both sides of each link stay in step.
Namespace WindowsApplication_1099
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class PR_LocalityCode
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

	
	''' <summary>
	''' One shared instance with an empty property name is reused for every PropertyChanging event,
	''' because that notice only says the object is about to change, not which member.
	''' </summary>
	Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _TaxCode As String
	
	Private _TaxType As System.Nullable(Of Boolean)
	
	Private _State As String
	
	Private _W2Name As String
	
	Private _LocalityName As String
	
	''' <summary>
	''' The key stays 0 on a new instance until the database assigns an identity value on insert.
	''' </summary>
	Private _Id As Long
	
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangedDate As System.Nullable(Of Date)
	
	Private _PR_DeductionInformation As System.Data.Linq.EntitySet(Of PR_DeductionInformation)
	
	Private _PR_EmployeeInfo As System.Data.Linq.EntitySet(Of PR_EmployeeInfo)
	
	Private _PR_PayInformation As System.Data.Linq.EntitySet(Of PR_PayInformation)
	
	Private _PR_LocalityRateInfo As System.Data.Linq.EntitySet(Of PR_LocalityRateInfo)
	
	Private _OtherLocalID As System.Data.Linq.EntitySet(Of PR_EmployeeInfo)
	
	Private _OtherLocalID1 As System.Data.Linq.EntitySet(Of PR_PayInformation)
	
	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' Each set is given its own attach and detach callbacks. Without them, adding a child to a set
	''' would leave the child's reference to its locality unset.
	''' </summary>
	Public Sub New()
		MyBase.New
		Me._PR_DeductionInformation = New System.Data.Linq.EntitySet(Of PR_DeductionInformation)(AddressOf Me.attach_PR_DeductionInformation, AddressOf Me.detach_PR_DeductionInformation)
		Me._PR_EmployeeInfo = New System.Data.Linq.EntitySet(Of PR_EmployeeInfo)(AddressOf Me.attach_PR_EmployeeInfo, AddressOf Me.detach_PR_EmployeeInfo)
		Me._PR_PayInformation = New System.Data.Linq.EntitySet(Of PR_PayInformation)(AddressOf Me.attach_PR_PayInformation, AddressOf Me.detach_PR_PayInformation)
		Me._PR_LocalityRateInfo = New System.Data.Linq.EntitySet(Of PR_LocalityRateInfo)(AddressOf Me.attach_PR_LocalityRateInfo, AddressOf Me.detach_PR_LocalityRateInfo)
		Me._OtherLocalID = New System.Data.Linq.EntitySet(Of PR_EmployeeInfo)(AddressOf Me.attach_OtherLocalID, AddressOf Me.detach_OtherLocalID)
		Me._OtherLocalID1 = New System.Data.Linq.EntitySet(Of PR_PayInformation)(AddressOf Me.attach_OtherLocalID1, AddressOf Me.detach_OtherLocalID1)
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxCode", DbType:="NVarChar(8)")>  _
	Public Property TaxCode() As String
		Get
			Return Me._TaxCode
		End Get
		Set
			' Shared String.Equals tolerates Nothing on either side. Assigning "OH" over "OH"
			' raises no events, so the object is not marked as modified.
			If (String.Equals(Me._TaxCode, value) = false) Then
				Me.SendPropertyChanging
				Me._TaxCode = value
				Me.SendPropertyChanged("TaxCode")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TaxType", DbType:="Bit")>  _
	Public Property TaxType() As System.Nullable(Of Boolean)
		Get
			Return Me._TaxType
		End Get
		Set
			' Nullable Equals treats Nothing and Nothing as equal but Nothing and False as
			' different, so going from Nothing to False still raises both events.
			If (Me._TaxType.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._TaxType = value
				Me.SendPropertyChanged("TaxType")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_State", DbType:="NVarChar(2)")>  _
	Public Property State() As String
		Get
			Return Me._State
		End Get
		Set
			If (String.Equals(Me._State, value) = false) Then
				Me.SendPropertyChanging
				Me._State = value
				Me.SendPropertyChanged("State")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_W2Name", DbType:="NVarChar(20)")>  _
	Public Property W2Name() As String
		Get
			Return Me._W2Name
		End Get
		Set
			If (String.Equals(Me._W2Name, value) = false) Then
				Me.SendPropertyChanging
				Me._W2Name = value
				Me.SendPropertyChanged("W2Name")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LocalityName", DbType:="NVarChar(50)")>  _
	Public Property LocalityName() As String
		Get
			Return Me._LocalityName
		End Get
		Set
			If (String.Equals(Me._LocalityName, value) = false) Then
				Me.SendPropertyChanging
				Me._LocalityName = value
				Me.SendPropertyChanged("LocalityName")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Because the column is database generated and AutoSync is OnInsert, the value produced by the
	''' insert is read back into _Id after the row is submitted.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
			' A plain Long comparison; writing the current value again raises no events.
			If ((Me._Id = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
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
	
	''' <summary>
	''' The setter copies the given items into the existing set with Assign instead of replacing the
	''' set object, so the attach and detach callbacks stay wired. Children match where their
	''' LocalID equals this Id.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LocalID", Storage:="_PR_DeductionInformation", ThisKey:="Id,Id,Id", OtherKey:="LocalID,LocalID,LocalID", DeleteRule:="NO ACTION")>  _
	Public Property PR_DeductionInformation() As System.Data.Linq.EntitySet(Of PR_DeductionInformation)
		Get
			Return Me._PR_DeductionInformation
		End Get
		Set
			' Assign runs the detach callback for removed items and the attach callback for added
			' ones.
			Me._PR_DeductionInformation.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LocalID", Storage:="_PR_EmployeeInfo", ThisKey:="Id,Id,Id", OtherKey:="LocalID,LocalID,LocalID", DeleteRule:="NO ACTION")>  _
	Public Property PR_EmployeeInfo() As System.Data.Linq.EntitySet(Of PR_EmployeeInfo)
		Get
			Return Me._PR_EmployeeInfo
		End Get
		Set
			Me._PR_EmployeeInfo.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' Unlike the deduction and employee sets, pay rows link through their IdLocal column rather
	''' than LocalID.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LocalID", Storage:="_PR_PayInformation", ThisKey:="Id,Id,Id", OtherKey:="IdLocal,IdLocal,IdLocal", DeleteRule:="NO ACTION")>  _
	Public Property PR_PayInformation() As System.Data.Linq.EntitySet(Of PR_PayInformation)
		Get
			Return Me._PR_PayInformation
		End Get
		Set
			Me._PR_PayInformation.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' A single-column link: a rate row belongs here when its IdLocalCode equals this Id.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="LocalInformationID", Storage:="_PR_LocalityRateInfo", ThisKey:="Id", OtherKey:="IdLocalCode", DeleteRule:="NO ACTION")>  _
	Public Property PR_LocalityRateInfo() As System.Data.Linq.EntitySet(Of PR_LocalityRateInfo)
		Get
			Return Me._PR_LocalityRateInfo
		End Get
		Set
			Me._PR_LocalityRateInfo.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' A second, separate set of employee rows, joined on OLocalID. Its attach callback sets the
	''' child's OtherLocalID reference, not its PR_LocalityCode reference.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Storage:="_OtherLocalID", ThisKey:="Id,Id", OtherKey:="OLocalID,OLocalID", DeleteRule:="NO ACTION")>  _
	Public Property OtherLocalID() As System.Data.Linq.EntitySet(Of PR_EmployeeInfo)
		Get
			Return Me._OtherLocalID
		End Get
		Set
			Me._OtherLocalID.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' A second set of pay rows, joined on IdOtherLocal and kept apart from the PR_PayInformation
	''' set.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="OtherLocalID", Storage:="_OtherLocalID1", ThisKey:="Id,Id", OtherKey:="IdOtherLocal,IdOtherLocal", DeleteRule:="NO ACTION")>  _
	Public Property OtherLocalID1() As System.Data.Linq.EntitySet(Of PR_PayInformation)
		Get
			Return Me._OtherLocalID1
		End Get
		Set
			Me._OtherLocalID1.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' Called by every setter and attach or detach callback before state changes, so listeners can
	''' capture the original values first.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, PR_LocalityCode.emptyChangingEventArgs)
	End Sub
	
	''' <summary>
	''' A new args object carries the exact property name, so listeners can tell which member
	''' changed.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
	End Sub
	
	''' <summary>
	''' Runs when a deduction row is added to the set. It raises this object's changing notice
	''' first, then points the row at this instance.
	''' </summary>
	Private Sub attach_PR_DeductionInformation(ByVal entity As PR_DeductionInformation)
		Me.SendPropertyChanging
		entity.PR_LocalityCode = Me
	End Sub
	
	''' <summary>
	''' Runs when a deduction row is removed. It sets the row's reference to Nothing so it no longer
	''' names this locality.
	''' </summary>
	Private Sub detach_PR_DeductionInformation(ByVal entity As PR_DeductionInformation)
		Me.SendPropertyChanging
		entity.PR_LocalityCode = Nothing
	End Sub
	
	''' <summary>
	''' Same pattern for employee rows linked by LocalID.
	''' </summary>
	Private Sub attach_PR_EmployeeInfo(ByVal entity As PR_EmployeeInfo)
		Me.SendPropertyChanging
		entity.PR_LocalityCode = Me
	End Sub
	
	Private Sub detach_PR_EmployeeInfo(ByVal entity As PR_EmployeeInfo)
		Me.SendPropertyChanging
		entity.PR_LocalityCode = Nothing
	End Sub
	
	''' <summary>
	''' Same pattern for pay rows linked by IdLocal.
	''' </summary>
	Private Sub attach_PR_PayInformation(ByVal entity As PR_PayInformation)
		Me.SendPropertyChanging
		entity.PR_LocalityCode = Me
	End Sub
	
	Private Sub detach_PR_PayInformation(ByVal entity As PR_PayInformation)
		Me.SendPropertyChanging
		entity.PR_LocalityCode = Nothing
	End Sub
	
	''' <summary>
	''' Same pattern for rate rows linked by IdLocalCode.
	''' </summary>
	Private Sub attach_PR_LocalityRateInfo(ByVal entity As PR_LocalityRateInfo)
		Me.SendPropertyChanging
		entity.PR_LocalityCode = Me
	End Sub
	
	Private Sub detach_PR_LocalityRateInfo(ByVal entity As PR_LocalityRateInfo)
		Me.SendPropertyChanging
		entity.PR_LocalityCode = Nothing
	End Sub
	
	''' <summary>
	''' Sets the employee's OtherLocalID reference, so the employee is linked to this locality
	''' through OLocalID, independent of its primary locality.
	''' </summary>
	Private Sub attach_OtherLocalID(ByVal entity As PR_EmployeeInfo)
		Me.SendPropertyChanging
		entity.OtherLocalID = Me
	End Sub
	
	Private Sub detach_OtherLocalID(ByVal entity As PR_EmployeeInfo)
		Me.SendPropertyChanging
		entity.OtherLocalID = Nothing
	End Sub
	
	''' <summary>
	''' Sets the pay row's OtherLocalID reference, which keeps it separate from the PR_LocalityCode
	''' link used by the PR_PayInformation set.
	''' </summary>
	Private Sub attach_OtherLocalID1(ByVal entity As PR_PayInformation)
		Me.SendPropertyChanging
		entity.OtherLocalID = Me
	End Sub
	
	''' <summary>
	''' Clearing only OtherLocalID leaves the pay row's PR_LocalityCode link untouched.
	''' </summary>
	Private Sub detach_OtherLocalID1(ByVal entity As PR_PayInformation)
		Me.SendPropertyChanging
		entity.OtherLocalID = Nothing
	End Sub
End Class
End Namespace
