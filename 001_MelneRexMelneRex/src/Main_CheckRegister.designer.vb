<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class Main_CheckRegister
	Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _Id As Long
	
	Private _MemoCheck As String
	
	Private _CheckType As Global.System.Nullable(Of Short)
	
	Private _CheckDate As Global.System.Nullable(Of Date)
	
	Private _CheckTotalAmount As Global.System.Nullable(Of Decimal)
	
	Private _IdCheckingAccount As Global.System.Nullable(Of Long)
	
	Private _OldAccountCode As String
	
	Private _PrEntryMethod As Global.System.Nullable(Of Short)
	
	Private _PrBeginPeriodDate As Global.System.Nullable(Of Date)
	
	Private _PrEndPeriodDate As Global.System.Nullable(Of Date)
	
	Private _PrWeeksWorked As Global.System.Nullable(Of Single)
	
	Private _PrDirectDeposit As Global.System.Nullable(Of Boolean)
	
	Private _CheckVoid As Global.System.Nullable(Of Boolean)
	
	Private _CreateDate As Global.System.Nullable(Of Date)
	
	Private _ChangedDate As Global.System.Nullable(Of Date)
	
	Private _CheckNumber As String
	
	Private _IdEmployee As Global.System.Nullable(Of Long)
	
	Private _UserID As Global.System.Nullable(Of Short)
	
	Private _PostID As Global.System.Nullable(Of Long)
	
	Private _GLPosted As Global.System.Nullable(Of Boolean)
	
	Private _PayTo As String
	
	Private _OwnerNames As String
	
	Private _Address As String
	
	Private _QuantityCode As String
	
	Private _IsDependentCare As Global.System.Nullable(Of Boolean)
	
	Private _PR_DeductionInformation As Global.System.Data.Linq.EntitySet(Of PR_DeductionInformation)
	
	Private _PR_PayInformation As Global.System.Data.Linq.EntitySet(Of PR_PayInformation)
	
	Private _PR_TaxInformation As Global.System.Data.Linq.EntitySet(Of PR_TaxInformation)
	
	Private _Main_CheckingAccounts As Global.System.Data.Linq.EntityRef(Of Main_CheckingAccounts)
	
	Private _PR_EmployeeInfo As Global.System.Data.Linq.EntityRef(Of PR_EmployeeInfo)
	
	Private _GL_Ledger As Global.System.Data.Linq.EntitySet(Of GL_Ledger)
	
	Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Public Sub New()
		MyBase.New
		Me._PR_DeductionInformation = New Global.System.Data.Linq.EntitySet(Of PR_DeductionInformation)(AddressOf Me.attach_PR_DeductionInformation, AddressOf Me.detach_PR_DeductionInformation)
		Me._PR_PayInformation = New Global.System.Data.Linq.EntitySet(Of PR_PayInformation)(AddressOf Me.attach_PR_PayInformation, AddressOf Me.detach_PR_PayInformation)
		Me._PR_TaxInformation = New Global.System.Data.Linq.EntitySet(Of PR_TaxInformation)(AddressOf Me.attach_PR_TaxInformation, AddressOf Me.detach_PR_TaxInformation)
		Me._Main_CheckingAccounts = CType(Nothing, Global.System.Data.Linq.EntityRef(Of Main_CheckingAccounts))
		Me._PR_EmployeeInfo = CType(Nothing, Global.System.Data.Linq.EntityRef(Of PR_EmployeeInfo))
		Me._GL_Ledger = New Global.System.Data.Linq.EntitySet(Of GL_Ledger)(AddressOf Me.attach_GL_Ledger, AddressOf Me.detach_GL_Ledger)
	End Sub
	
	Protected Overridable Sub SendPropertyChanging()
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
	End Sub
	
	#Region "Properties"
	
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MemoCheck", DbType:="NVarChar(250)")>  _
	Public Property MemoCheck() As String
		Get
			Return Me._MemoCheck
		End Get
		Set
			If (String.Equals(Me._MemoCheck, value) = false) Then
				Me.SendPropertyChanging
				Me._MemoCheck = value
				Me.SendPropertyChanged("MemoCheck")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckType", DbType:="SmallInt")>  _
	Public Property CheckType() As Global.System.Nullable(Of Short)
		Get
			Return Me._CheckType
		End Get
		Set
			If (Me._CheckType.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._CheckType = value
				Me.SendPropertyChanged("CheckType")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckDate", DbType:="DateTime")>  _
	Public Property CheckDate() As Global.System.Nullable(Of Date)
		Get
			Return Me._CheckDate
		End Get
		Set
			If (Me._CheckDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._CheckDate = value
				Me.SendPropertyChanged("CheckDate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckTotalAmount", DbType:="Decimal(18,2)")>  _
	Public Property CheckTotalAmount() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._CheckTotalAmount
		End Get
		Set
			If (Me._CheckTotalAmount.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._CheckTotalAmount = value
				Me.SendPropertyChanged("CheckTotalAmount")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idCheckingAccount", Storage:="_IdCheckingAccount", DbType:="BigInt")>  _
	Public Property IdCheckingAccount() As Global.System.Nullable(Of Long)
		Get
			Return Me._IdCheckingAccount
		End Get
		Set
			If (Me._IdCheckingAccount.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IdCheckingAccount = value
				Me.SendPropertyChanged("IdCheckingAccount")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OldAccountCode", DbType:="NVarChar(2)")>  _
	Public Property OldAccountCode() As String
		Get
			Return Me._OldAccountCode
		End Get
		Set
			If (String.Equals(Me._OldAccountCode, value) = false) Then
				Me.SendPropertyChanging
				Me._OldAccountCode = value
				Me.SendPropertyChanged("OldAccountCode")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PrEntryMethod", DbType:="SmallInt")>  _
	Public Property PrEntryMethod() As Global.System.Nullable(Of Short)
		Get
			Return Me._PrEntryMethod
		End Get
		Set
			If (Me._PrEntryMethod.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PrEntryMethod = value
				Me.SendPropertyChanged("PrEntryMethod")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PrBeginPeriodDate", DbType:="DateTime")>  _
	Public Property PrBeginPeriodDate() As Global.System.Nullable(Of Date)
		Get
			Return Me._PrBeginPeriodDate
		End Get
		Set
			If (Me._PrBeginPeriodDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PrBeginPeriodDate = value
				Me.SendPropertyChanged("PrBeginPeriodDate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PrEndPeriodDate", DbType:="DateTime")>  _
	Public Property PrEndPeriodDate() As Global.System.Nullable(Of Date)
		Get
			Return Me._PrEndPeriodDate
		End Get
		Set
			If (Me._PrEndPeriodDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PrEndPeriodDate = value
				Me.SendPropertyChanged("PrEndPeriodDate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PrWeeksWorked", DbType:="Real")>  _
	Public Property PrWeeksWorked() As Global.System.Nullable(Of Single)
		Get
			Return Me._PrWeeksWorked
		End Get
		Set
			If (Me._PrWeeksWorked.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PrWeeksWorked = value
				Me.SendPropertyChanged("PrWeeksWorked")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PrDirectDeposit", DbType:="Bit")>  _
	Public Property PrDirectDeposit() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._PrDirectDeposit
		End Get
		Set
			If (Me._PrDirectDeposit.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PrDirectDeposit = value
				Me.SendPropertyChanged("PrDirectDeposit")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckVoid", DbType:="Bit")>  _
	Public Property CheckVoid() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._CheckVoid
		End Get
		Set
			If (Me._CheckVoid.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._CheckVoid = value
				Me.SendPropertyChanged("CheckVoid")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As Global.System.Nullable(Of Date)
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
	Public Property ChangedDate() As Global.System.Nullable(Of Date)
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckNumber", DbType:="NVarChar(20)")>  _
	Public Property CheckNumber() As String
		Get
			Return Me._CheckNumber
		End Get
		Set
			If (String.Equals(Me._CheckNumber, value) = false) Then
				Me.SendPropertyChanging
				Me._CheckNumber = value
				Me.SendPropertyChanged("CheckNumber")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idEmployee", Storage:="_IdEmployee", DbType:="BigInt")>  _
	Public Property IdEmployee() As Global.System.Nullable(Of Long)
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="SmallInt")>  _
	Public Property UserID() As Global.System.Nullable(Of Short)
		Get
			Return Me._UserID
		End Get
		Set
			If (Me._UserID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostID", DbType:="BigInt")>  _
	Public Property PostID() As Global.System.Nullable(Of Long)
		Get
			Return Me._PostID
		End Get
		Set
			If (Me._PostID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PostID = value
				Me.SendPropertyChanged("PostID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GLPosted", DbType:="Bit")>  _
	Public Property GLPosted() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._GLPosted
		End Get
		Set
			If (Me._GLPosted.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._GLPosted = value
				Me.SendPropertyChanged("GLPosted")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayTo", DbType:="NVarChar(50)")>  _
	Public Property PayTo() As String
		Get
			Return Me._PayTo
		End Get
		Set
			If (String.Equals(Me._PayTo, value) = false) Then
				Me.SendPropertyChanging
				Me._PayTo = value
				Me.SendPropertyChanged("PayTo")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OwnerNames", DbType:="NVarChar(50)")>  _
	Public Property OwnerNames() As String
		Get
			Return Me._OwnerNames
		End Get
		Set
			If (String.Equals(Me._OwnerNames, value) = false) Then
				Me.SendPropertyChanging
				Me._OwnerNames = value
				Me.SendPropertyChanged("OwnerNames")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address", DbType:="NVarChar(100)")>  _
	Public Property Address() As String
		Get
			Return Me._Address
		End Get
		Set
			If (String.Equals(Me._Address, value) = false) Then
				Me.SendPropertyChanging
				Me._Address = value
				Me.SendPropertyChanged("Address")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_QuantityCode", DbType:="NVarChar(20)")>  _
	Public Property QuantityCode() As String
		Get
			Return Me._QuantityCode
		End Get
		Set
			If (String.Equals(Me._QuantityCode, value) = false) Then
				Me.SendPropertyChanging
				Me._QuantityCode = value
				Me.SendPropertyChanged("QuantityCode")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsDependentCare", DbType:="Bit")>  _
	Public Property IsDependentCare() As Global.System.Nullable(Of Boolean)
		Get
			Return Me._IsDependentCare
		End Get
		Set
			If (Me._IsDependentCare.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IsDependentCare = value
				Me.SendPropertyChanged("IsDependentCare")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CheckID", Storage:="_PR_DeductionInformation", ThisKey:="Id,Id,Id", OtherKey:="PostID,PostID,PostID", DeleteRule:="NO ACTION")>  _
	Public Property PR_DeductionInformation() As Global.System.Data.Linq.EntitySet(Of PR_DeductionInformation)
		Get
			Return Me._PR_DeductionInformation
		End Get
		Set
			Me._PR_DeductionInformation.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CheckID", Storage:="_PR_PayInformation", ThisKey:="Id,Id,Id", OtherKey:="PostID,PostID,PostID", DeleteRule:="NO ACTION")>  _
	Public Property PR_PayInformation() As Global.System.Data.Linq.EntitySet(Of PR_PayInformation)
		Get
			Return Me._PR_PayInformation
		End Get
		Set
			Me._PR_PayInformation.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CheckID", Storage:="_PR_TaxInformation", ThisKey:="Id,Id,Id", OtherKey:="PostID,PostID,PostID", DeleteRule:="NO ACTION")>  _
	Public Property PR_TaxInformation() As Global.System.Data.Linq.EntitySet(Of PR_TaxInformation)
		Get
			Return Me._PR_TaxInformation
		End Get
		Set
			Me._PR_TaxInformation.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CheckingAccountId", Storage:="_Main_CheckingAccounts", ThisKey:="IdCheckingAccount", OtherKey:="Id", IsForeignKey:=true)>  _
	Public Property Main_CheckingAccounts() As Main_CheckingAccounts
		Get
			Return Me._Main_CheckingAccounts.Entity
		End Get
		Set
			Dim previousValue As Main_CheckingAccounts = Me._Main_CheckingAccounts.Entity
			If ((previousValue Is value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._Main_CheckingAccounts.Entity = Nothing
				If (Not (previousValue) Is Nothing) Then
					previousValue.Main_CheckRegister.Remove(Me)
				End If
				Me._Main_CheckingAccounts.Entity = value
				If (Not (value) Is Nothing) Then
					value.Main_CheckRegister.Add(Me)
					Me._IdCheckingAccount = CType(value.Id, Long)
				Else
					Me._IdCheckingAccount = New Global.System.Nullable(Of Long)()
				End If
				Me.SendPropertyChanged("Main_CheckingAccounts")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="EmployeeID", Storage:="_PR_EmployeeInfo", ThisKey:="IdEmployee,IdEmployee,IdEmployee,IdEmployee", OtherKey:="Id,Id,Id,Id", IsForeignKey:=true)>  _
	Public Property PR_EmployeeInfo() As PR_EmployeeInfo
		Get
			Return Me._PR_EmployeeInfo.Entity
		End Get
		Set
			Dim previousValue As PR_EmployeeInfo = Me._PR_EmployeeInfo.Entity
			If ((previousValue Is value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._PR_EmployeeInfo.Entity = Nothing
				If (Not (previousValue) Is Nothing) Then
					previousValue.Main_CheckRegister.Remove(Me)
				End If
				Me._PR_EmployeeInfo.Entity = value
				If (Not (value) Is Nothing) Then
					value.Main_CheckRegister.Add(Me)
					Me._IdEmployee = CType(value.Id, Long)
				Else
					Me._IdEmployee = New Global.System.Nullable(Of Long)()
				End If
				Me.SendPropertyChanged("PR_EmployeeInfo")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="MainCheckRegisterId", Storage:="_GL_Ledger", ThisKey:="Id", OtherKey:="IdMainCheckRegister", DeleteRule:="NO ACTION")>  _
	Public Property GL_Ledger() As Global.System.Data.Linq.EntitySet(Of GL_Ledger)
		Get
			Return Me._GL_Ledger
		End Get
		Set
			Me._GL_Ledger.Assign(value)
		End Set
	End Property
	#End Region
	
	Private Sub attach_PR_DeductionInformation(ByVal entity As PR_DeductionInformation)
		Me.SendPropertyChanging
		entity.Main_CheckRegister = Me
	End Sub
	
	Private Sub detach_PR_DeductionInformation(ByVal entity As PR_DeductionInformation)
		Me.SendPropertyChanging
		entity.Main_CheckRegister = Nothing
	End Sub
	
	Private Sub attach_PR_PayInformation(ByVal entity As PR_PayInformation)
		Me.SendPropertyChanging
		entity.Main_CheckRegister = Me
	End Sub
	
	Private Sub detach_PR_PayInformation(ByVal entity As PR_PayInformation)
		Me.SendPropertyChanging
		entity.Main_CheckRegister = Nothing
	End Sub
	
	Private Sub attach_PR_TaxInformation(ByVal entity As PR_TaxInformation)
		Me.SendPropertyChanging
		entity.Main_CheckRegister = Me
	End Sub
	
	Private Sub detach_PR_TaxInformation(ByVal entity As PR_TaxInformation)
		Me.SendPropertyChanging
		entity.Main_CheckRegister = Nothing
	End Sub
	
	Private Sub attach_GL_Ledger(ByVal entity As GL_Ledger)
		Me.SendPropertyChanging
		entity.Main_CheckRegister = Me
	End Sub
	
	Private Sub detach_GL_Ledger(ByVal entity As GL_Ledger)
		Me.SendPropertyChanging
		entity.Main_CheckRegister = Nothing
	End Sub
End Class
