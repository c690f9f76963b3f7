Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class PR_ResAccountInfo
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _Debit As System.Nullable(Of Long)
	
	Private _Credit As System.Nullable(Of Long)
	
	Private _DepartmentID As System.Nullable(Of Long)
	
	Private _CodeID As Long
	
	Private _Id As Long
	
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangeDate As System.Nullable(Of Date)
	
	Private _GL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)
	
	Private _DebitGL_ChartOfAccounts As EntityRef(Of GL_ChartOfAccounts)
	
	Private _Main_Departments As EntityRef(Of Main_Departments)
	
	Private _PR_Descriptions As EntityRef(Of PR_Descriptions)
	
    #Region "Extensibility Method Definitions"
    Partial Private Sub OnLoaded()
    End Sub
    Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
    End Sub
    Partial Private Sub OnCreated()
    End Sub
    Partial Private Sub OnDebitChanging(value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnDebitChanged()
    End Sub
    Partial Private Sub OnCreditChanging(value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnCreditChanged()
    End Sub
    Partial Private Sub OnDepartmentIDChanging(value As System.Nullable(Of Long))
    End Sub
    Partial Private Sub OnDepartmentIDChanged()
    End Sub
    Partial Private Sub OnCodeIDChanging(value As Long)
    End Sub
    Partial Private Sub OnCodeIDChanged()
    End Sub
    Partial Private Sub OnIdChanging(value As Long)
    End Sub
    Partial Private Sub OnIdChanged()
    End Sub
    Partial Private Sub OnCreateDateChanging(value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnCreateDateChanged()
    End Sub
    Partial Private Sub OnChangeDateChanging(value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnChangeDateChanged()
    End Sub
    #End Region	
	
	Public Sub New()
		MyBase.New
		Me._GL_ChartOfAccounts = New EntityRef(Of GL_ChartOfAccounts)()
		Me._DebitGL_ChartOfAccounts = New EntityRef(Of GL_ChartOfAccounts)()
		Me._Main_Departments = New EntityRef(Of Main_Departments)()
		Me._PR_Descriptions = New EntityRef(Of PR_Descriptions)()
		Me.OnCreated
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Debit", DbType:="BigInt")>  _
	Public Property Debit() As System.Nullable(Of Long)
		Get
			Return Me._Debit
		End Get
		Set
			If (Me._Debit.Equals(value) = false) Then
				If Me._DebitGL_ChartOfAccounts.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.OnDebitChanging(value)
				Me.SendPropertyChanging
				Me._Debit = value
				Me.SendPropertyChanged("Debit")
				Me.OnDebitChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Credit", DbType:="BigInt")>  _
	Public Property Credit() As System.Nullable(Of Long)
		Get
			Return Me._Credit
		End Get
		Set
			If (Me._Credit.Equals(value) = false) Then
				If Me._GL_ChartOfAccounts.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.OnCreditChanging(value)
				Me.SendPropertyChanging
				Me._Credit = value
				Me.SendPropertyChanged("Credit")
				Me.OnCreditChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentID", DbType:="BigInt")>  _
	Public Property DepartmentID() As System.Nullable(Of Long)
		Get
			Return Me._DepartmentID
		End Get
		Set
			If (Me._DepartmentID.Equals(value) = false) Then
				If Me._Main_Departments.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.OnDepartmentIDChanging(value)
				Me.SendPropertyChanging
				Me._DepartmentID = value
				Me.SendPropertyChanged("DepartmentID")
				Me.OnDepartmentIDChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CodeID", DbType:="BigInt NOT NULL")>  _
	Public Property CodeID() As Long
		Get
			Return Me._CodeID
		End Get
		Set
			If ((Me._CodeID = value)  _
						= false) Then
				If Me._PR_Descriptions.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.OnCodeIDChanging(value)
				Me.SendPropertyChanging
				Me._CodeID = value
				Me.SendPropertyChanged("CodeID")
				Me.OnCodeIDChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangeDate", DbType:="DateTime")>  _
	Public Property ChangeDate() As System.Nullable(Of Date)
		Get
			Return Me._ChangeDate
		End Get
		Set
			If (Me._ChangeDate.Equals(value) = false) Then
				Me.OnChangeDateChanging(value)
				Me.SendPropertyChanging
				Me._ChangeDate = value
				Me.SendPropertyChanged("ChangeDate")
				Me.OnChangeDateChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CreditAccountID", Storage:="_GL_ChartOfAccounts", ThisKey:="Credit", OtherKey:="Id", IsForeignKey:=true)>  _
	Public Property GL_ChartOfAccounts() As GL_ChartOfAccounts
		Get
			Return Me._GL_ChartOfAccounts.Entity
		End Get
		Set
			Me.SendPropertyChanging
			Me._GL_ChartOfAccounts.Entity = value
			Me.SendPropertyChanged("GL_ChartOfAccounts")
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DebitAccountID", Storage:="_DebitGL_ChartOfAccounts", ThisKey:="Debit", OtherKey:="Id", IsForeignKey:=true)>  _
	Public Property DebitGL_ChartOfAccounts() As GL_ChartOfAccounts
		Get
			Return Me._DebitGL_ChartOfAccounts.Entity
		End Get
		Set
			Me.SendPropertyChanging
			Me._DebitGL_ChartOfAccounts.Entity = value
			Me.SendPropertyChanged("DebitGL_ChartOfAccounts")
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DeptID", Storage:="_Main_Departments", ThisKey:="DepartmentID,DepartmentID,DepartmentID", OtherKey:="Id,Id,Id", IsForeignKey:=true)>  _
	Public Property Main_Departments() As Main_Departments
		Get
			Return Me._Main_Departments.Entity
		End Get
		Set
			Me.SendPropertyChanging
			Me._Main_Departments.Entity = value
			Me.SendPropertyChanged("Main_Departments")
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="TypeID", Storage:="_PR_Descriptions", ThisKey:="CodeID,CodeID", OtherKey:="Id,Id", IsForeignKey:=true)>  _
	Public Property PR_Descriptions() As PR_Descriptions
		Get
			Return Me._PR_Descriptions.Entity
		End Get
		Set
			Me.SendPropertyChanging
			Me._PR_Descriptions.Entity = value
			Me.SendPropertyChanged("PR_Descriptions")
		End Set
	End Property
	
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging() 
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub
	
End Class

<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Partial Public Class PR_RiskClass
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _RiskClass As String
	
	Private _AFRate As System.Nullable(Of Single)
	
	Private _MAFRate As System.Nullable(Of Single)
	
	Private _SPFRate As System.Nullable(Of Single)
	
	Private _CompanyRate As System.Nullable(Of Single)
	
	Private _PayrollDeduct As System.Nullable(Of Single)
	
	Private _Year As System.Nullable(Of Integer)
	
	Private _Id As Long
	
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangedDate As System.Nullable(Of Date)
	
    #Region "Extensibility Method Definitions"
    Partial Private Sub OnLoaded()
    End Sub
    Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
    End Sub
    Partial Private Sub OnCreated()
    End Sub
    Partial Private Sub OnRiskClassChanging(value As String)
    End Sub
    Partial Private Sub OnRiskClassChanged()
    End Sub
    Partial Private Sub OnAFRateChanging(value As System.Nullable(Of Single))
    End Sub
    Partial Private Sub OnAFRateChanged()
    End Sub
    Partial Private Sub OnMAFRateChanging(value As System.Nullable(Of Single))
    End Sub
    Partial Private Sub OnMAFRateChanged()
    End Sub
    Partial Private Sub OnSPFRateChanging(value As System.Nullable(Of Single))
    End Sub
    Partial Private Sub OnSPFRateChanged()
    End Sub
    Partial Private Sub OnCompanyRateChanging(value As System.Nullable(Of Single))
    End Sub
    Partial Private Sub OnCompanyRateChanged()
    End Sub
    Partial Private Sub OnPayrollDeductChanging(value As System.Nullable(Of Single))
    End Sub
    Partial Private Sub OnPayrollDeductChanged()
    End Sub
    Partial Private Sub OnYearChanging(value As System.Nullable(Of Integer))
    End Sub
    Partial Private Sub OnYearChanged()
    End Sub
    Partial Private Sub OnIdChanging(value As Long)
    End Sub
    Partial Private Sub OnIdChanged()
    End Sub
    Partial Private Sub OnCreateDateChanging(value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnCreateDateChanged()
    End Sub
    Partial Private Sub OnChangedDateChanging(value As System.Nullable(Of Date))
    End Sub
    Partial Private Sub OnChangedDateChanged()
    End Sub
    #End Region	
	
	Public Sub New()
		MyBase.New
		Me.OnCreated
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RiskClass", DbType:="NVarChar(5)")>  _
	Public Property RiskClass() As String
		Get
			Return Me._RiskClass
		End Get
		Set
			If (String.Equals(Me._RiskClass, value) = false) Then
				Me.OnRiskClassChanging(value)
				Me.SendPropertyChanging
				Me._RiskClass = value
				Me.SendPropertyChanged("RiskClass")
				Me.OnRiskClassChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AFRate", DbType:="Real")>  _
	Public Property AFRate() As System.Nullable(Of Single)
		Get
			Return Me._AFRate
		End Get
		Set
			If (Me._AFRate.Equals(value) = false) Then
				Me.OnAFRateChanging(value)
				Me.SendPropertyChanging
				Me._AFRate = value
				Me.SendPropertyChanged("AFRate")
				Me.OnAFRateChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MAFRate", DbType:="Real")>  _
	Public Property MAFRate() As System.Nullable(Of Single)
		Get
			Return Me._MAFRate
		End Get
		Set
			If (Me._MAFRate.Equals(value) = false) Then
				Me.OnMAFRateChanging(value)
				Me.SendPropertyChanging
				Me._MAFRate = value
				Me.SendPropertyChanged("MAFRate")
				Me.OnMAFRateChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SPFRate", DbType:="Real")>  _
	Public Property SPFRate() As System.Nullable(Of Single)
		Get
			Return Me._SPFRate
		End Get
		Set
			If (Me._SPFRate.Equals(value) = false) Then
				Me.OnSPFRateChanging(value)
				Me.SendPropertyChanging
				Me._SPFRate = value
				Me.SendPropertyChanged("SPFRate")
				Me.OnSPFRateChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompanyRate", DbType:="Real")>  _
	Public Property CompanyRate() As System.Nullable(Of Single)
		Get
			Return Me._CompanyRate
		End Get
		Set
			If (Me._CompanyRate.Equals(value) = false) Then
				Me.OnCompanyRateChanging(value)
				Me.SendPropertyChanging
				Me._CompanyRate = value
				Me.SendPropertyChanged("CompanyRate")
				Me.OnCompanyRateChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PayrollDeduct", DbType:="Real")>  _
	Public Property PayrollDeduct() As System.Nullable(Of Single)
		Get
			Return Me._PayrollDeduct
		End Get
		Set
			If (Me._PayrollDeduct.Equals(value) = false) Then
				Me.OnPayrollDeductChanging(value)
				Me.SendPropertyChanging
				Me._PayrollDeduct = value
				Me.SendPropertyChanged("PayrollDeduct")
				Me.OnPayrollDeductChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Year", DbType:="Int")>  _
	Public Property Year() As System.Nullable(Of Integer)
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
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
	
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging() 
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub
	
End Class
