' Maps one department row for LINQ to SQL and reports every edit through the property-changing and
' property-changed events so a DataContext can track it. Each scalar setter skips unchanged
' values, raises the changing event, writes the field, then raises the changed event naming the
' property. Ten child collections are EntitySets built in the constructor with paired attach and
' detach callbacks, and those callbacks set or clear the child's Main_Departments reference so
' both ends of each relation agree. Relations join the numeric Id to a department column on each
' child type.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


<Table()>  _
Public Class Main_Departments
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	''' <summary>
	''' One shared instance is reused for every changing notification, so no allocation happens per
	''' edit, but handlers receive an empty property name and cannot tell which member is about to
	''' change.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _DepartmentName As String
	
	Private _DepartmentID As String
	
	''' <summary>
	''' Filled by the database as an identity; AutoSync OnInsert copies the generated value back
	''' into this field after an insert is submitted, so a new object reads 0 until then unless set
	''' by hand.
	''' </summary>
	Private _Id As Long
	
	Private _CreateDate As Nullable(Of Date)
	
	Private _ChangedDate As Nullable(Of Date)
	
	''' <summary>
	''' Child rows that point at this department; each set is created once in the constructor and
	''' never replaced, only refilled through Assign.
	''' </summary>
	Private _AR_Customers As EntitySet(Of AR_Customers)
	
	Private _AR_SecondLocation As EntitySet(Of AR_SecondLocation)
	
	Private _GL_Budget As EntitySet(Of GL_Budget)
	
	Private _GL_Master As EntitySet(Of GL_Master)
	
	Private _PR_EmployeePayDefault As EntitySet(Of PR_EmployeePayDefault)
	
	Private _Main_VendorDetails As EntitySet(Of Main_VendorDetails)
	
	Private _PR_PayInformation As EntitySet(Of PR_PayInformation)
	
	Private _PR_ResAccountInfo As EntitySet(Of PR_ResAccountInfo)
	
	Private _GL_Assets As EntitySet(Of GL_Assets)
	
	Private _AP_LedgerDetails As EntitySet(Of AP_LedgerDetails)
	
	''' <summary>
	''' Each EntitySet gets this object's attach and detach handlers, which the set calls whenever
	''' an entity is added to or removed from it; creating them here means the collection properties
	''' are never Nothing.
	''' </summary>
	Public Sub New()
		MyBase.New
		Me._AR_Customers = New EntitySet(Of AR_Customers)(AddressOf Me.attach_AR_Customers, AddressOf Me.detach_AR_Customers)
		Me._AR_SecondLocation = New EntitySet(Of AR_SecondLocation)(AddressOf Me.attach_AR_SecondLocation, AddressOf Me.detach_AR_SecondLocation)
		Me._GL_Budget = New EntitySet(Of GL_Budget)(AddressOf Me.attach_GL_Budget, AddressOf Me.detach_GL_Budget)
		Me._GL_Master = New EntitySet(Of GL_Master)(AddressOf Me.attach_GL_Master, AddressOf Me.detach_GL_Master)
		Me._PR_EmployeePayDefault = New EntitySet(Of PR_EmployeePayDefault)(AddressOf Me.attach_PR_EmployeePayDefault, AddressOf Me.detach_PR_EmployeePayDefault)
		Me._Main_VendorDetails = New EntitySet(Of Main_VendorDetails)(AddressOf Me.attach_Main_VendorDetails, AddressOf Me.detach_Main_VendorDetails)
		Me._PR_PayInformation = New EntitySet(Of PR_PayInformation)(AddressOf Me.attach_PR_PayInformation, AddressOf Me.detach_PR_PayInformation)
		Me._PR_ResAccountInfo = New EntitySet(Of PR_ResAccountInfo)(AddressOf Me.attach_PR_ResAccountInfo, AddressOf Me.detach_PR_ResAccountInfo)
		Me._GL_Assets = New EntitySet(Of GL_Assets)(AddressOf Me.attach_GL_Assets, AddressOf Me.detach_GL_Assets)
		Me._AP_LedgerDetails = New EntitySet(Of AP_LedgerDetails)(AddressOf Me.attach_AP_LedgerDetails, AddressOf Me.detach_AP_LedgerDetails)
	End Sub
	
	''' <summary>
	''' Mapped as a required 30-character Unicode column.
	''' </summary>
	<Column(Storage:="_DepartmentName", DbType:="NVarChar(30) NOT NULL", CanBeNull:=false)>  _
	Public Property DepartmentName() As String
		Get
			Return Me._DepartmentName
		End Get
		Set
			' The shared String.Equals accepts Nothing on either side and compares ordinally, so
			' "Sales" to "sales" counts as a change, and Nothing to "" also counts.
			If (String.Equals(Me._DepartmentName, value) = false) Then
				' Raised before the write so a tracking context can capture the original value
				' first; after the write it could see only the new one.
				Me.SendPropertyChanging
				Me._DepartmentName = value
				Me.SendPropertyChanged("DepartmentName")
			End If
		End Set
	End Property
	
	''' <summary>
	''' A short four-character text code, separate from Id; none of the relations below join on it.
	''' </summary>
	<Column(Storage:="_DepartmentID", DbType:="NVarChar(4) NOT NULL", CanBeNull:=false)>  _
	Public Property DepartmentID() As String
		Get
			Return Me._DepartmentID
		End Get
		Set
			If (String.Equals(Me._DepartmentID, value) = false) Then
				Me.SendPropertyChanging
				Me._DepartmentID = value
				Me.SendPropertyChanged("DepartmentID")
			End If
		End Set
	End Property
	
	<Column(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Long
		Get
			Return Me._Id
		End Get
		Set
			' Plain Long comparison; setting the current value again raises no events.
			If ((Me._Id = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
			End If
		End Set
	End Property
	
	<Column(Storage:="_CreateDate", DbType:="DateTime")>  _
	Public Property CreateDate() As Nullable(Of Date)
		Get
			Return Me._CreateDate
		End Get
		Set
			' Nullable Equals treats two empty values as equal and an empty value against any date
			' as different, so clearing a set date raises events.
			If (Me._CreateDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._CreateDate = value
				Me.SendPropertyChanged("CreateDate")
			End If
		End Set
	End Property
	
	<Column(Storage:="_ChangedDate", DbType:="DateTime")>  _
	Public Property ChangedDate() As Nullable(Of Date)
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
	''' Joins this department's Id to each customer's IdDepartment column.
	''' </summary>
	<Association(Name:="DepartmentID", Storage:="_AR_Customers", ThisKey:="Id,Id,Id,Id,Id", OtherKey:="IdDepartment,IdDepartment,IdDepartment,IdDepartment,IdDepartment", DeleteRule:="NO ACTION")>  _
	Public Property AR_Customers() As EntitySet(Of AR_Customers)
		Get
			Return Me._AR_Customers
		End Get
		Set
			' Assign replaces the set's contents in place rather than the reference, so the attach
			' and detach callbacks still run for each entity added or removed.
			Me._AR_Customers.Assign(value)
		End Set
	End Property
	
	<Association(Name:="DepartmentID", Storage:="_AR_SecondLocation", ThisKey:="Id,Id,Id,Id,Id", OtherKey:="IdDepartment,IdDepartment,IdDepartment,IdDepartment,IdDepartment", DeleteRule:="NO ACTION")>  _
	Public Property AR_SecondLocation() As EntitySet(Of AR_SecondLocation)
		Get
			Return Me._AR_SecondLocation
		End Get
		Set
			Me._AR_SecondLocation.Assign(value)
		End Set
	End Property
	
	<Association(Name:="DepartmentID", Storage:="_GL_Budget", ThisKey:="Id,Id,Id,Id,Id", OtherKey:="IdDepartment,IdDepartment,IdDepartment,IdDepartment,IdDepartment", DeleteRule:="NO ACTION")>  _
	Public Property GL_Budget() As EntitySet(Of GL_Budget)
		Get
			Return Me._GL_Budget
		End Get
		Set
			Me._GL_Budget.Assign(value)
		End Set
	End Property
	
	<Association(Name:="DepartmentID", Storage:="_GL_Master", ThisKey:="Id,Id,Id,Id,Id", OtherKey:="IdDepartment,IdDepartment,IdDepartment,IdDepartment,IdDepartment", DeleteRule:="NO ACTION")>  _
	Public Property GL_Master() As EntitySet(Of GL_Master)
		Get
			Return Me._GL_Master
		End Get
		Set
			Me._GL_Master.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' Here the child column is DeptID rather than IdDepartment.
	''' </summary>
	<Association(Name:="DepartmentID", Storage:="_PR_EmployeePayDefault", ThisKey:="Id,Id,Id,Id,Id", OtherKey:="DeptID,DeptID,DeptID,DeptID,DeptID", DeleteRule:="NO ACTION")>  _
	Public Property PR_EmployeePayDefault() As EntitySet(Of PR_EmployeePayDefault)
		Get
			Return Me._PR_EmployeePayDefault
		End Get
		Set
			Me._PR_EmployeePayDefault.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' The child's DepartmentID holds this department's numeric Id, not the text code in this
	''' class's DepartmentID property.
	''' </summary>
	<Association(Name:="DeptID", Storage:="_Main_VendorDetails", ThisKey:="Id,Id,Id", OtherKey:="DepartmentID,DepartmentID,DepartmentID", DeleteRule:="NO ACTION")>  _
	Public Property Main_VendorDetails() As EntitySet(Of Main_VendorDetails)
		Get
			Return Me._Main_VendorDetails
		End Get
		Set
			Me._Main_VendorDetails.Assign(value)
		End Set
	End Property
	
	<Association(Name:="DeptID", Storage:="_PR_PayInformation", ThisKey:="Id,Id,Id", OtherKey:="DeptID,DeptID,DeptID", DeleteRule:="NO ACTION")>  _
	Public Property PR_PayInformation() As EntitySet(Of PR_PayInformation)
		Get
			Return Me._PR_PayInformation
		End Get
		Set
			Me._PR_PayInformation.Assign(value)
		End Set
	End Property
	
	<Association(Name:="DeptID", Storage:="_PR_ResAccountInfo", ThisKey:="Id,Id,Id", OtherKey:="DepartmentID,DepartmentID,DepartmentID", DeleteRule:="NO ACTION")>  _
	Public Property PR_ResAccountInfo() As EntitySet(Of PR_ResAccountInfo)
		Get
			Return Me._PR_ResAccountInfo
		End Get
		Set
			Me._PR_ResAccountInfo.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' Single-column join from Id to the asset's DepartmentID.
	''' </summary>
	<Association(Name:="IdDepartment", Storage:="_GL_Assets", ThisKey:="Id", OtherKey:="DepartmentID", DeleteRule:="NO ACTION")>  _
	Public Property GL_Assets() As EntitySet(Of GL_Assets)
		Get
			Return Me._GL_Assets
		End Get
		Set
			Me._GL_Assets.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' Joins Id to the ledger detail's IdDept column.
	''' </summary>
	<Association(Name:="idDept", Storage:="_AP_LedgerDetails", ThisKey:="Id", OtherKey:="IdDept", DeleteRule:="NO ACTION")>  _
	Public Property AP_LedgerDetails() As EntitySet(Of AP_LedgerDetails)
		Get
			Return Me._AP_LedgerDetails
		End Get
		Set
			Me._AP_LedgerDetails.Assign(value)
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' Overridable so a derived class can add work around the notification; every setter and every
	''' attach or detach callback funnels through here.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		' With no subscribers RaiseEvent does nothing, so an untracked object can be edited
		' freely.
		RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(propertyName As [String])
		' A fresh argument per call carries the exact property name, unlike the changing event.
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
	End Sub
	
	''' <summary>
	''' Called by the EntitySet when a customer is added; the changing event first lets a tracking
	''' context snapshot this department, then the customer's back reference is pointed here.
	''' </summary>
	Private Sub attach_AR_Customers(entity As AR_Customers)
		Me.SendPropertyChanging
		entity.Main_Departments = Me
	End Sub
	
	''' <summary>
	''' Called when a customer leaves the set; clears the back reference so the customer no longer
	''' names this department.
	''' </summary>
	Private Sub detach_AR_Customers(entity As AR_Customers)
		Me.SendPropertyChanging
		entity.Main_Departments = Nothing
	End Sub
	
	Private Sub attach_AR_SecondLocation(entity As AR_SecondLocation)
		Me.SendPropertyChanging
		entity.Main_Departments = Me
	End Sub
	
	Private Sub detach_AR_SecondLocation(entity As AR_SecondLocation)
		Me.SendPropertyChanging
		entity.Main_Departments = Nothing
	End Sub
	
	Private Sub attach_GL_Budget(entity As GL_Budget)
		Me.SendPropertyChanging
		entity.Main_Departments = Me
	End Sub
	
	Private Sub detach_GL_Budget(entity As GL_Budget)
		Me.SendPropertyChanging
		entity.Main_Departments = Nothing
	End Sub
	
	Private Sub attach_GL_Master(entity As GL_Master)
		Me.SendPropertyChanging
		entity.Main_Departments = Me
	End Sub
	
	Private Sub detach_GL_Master(entity As GL_Master)
		Me.SendPropertyChanging
		entity.Main_Departments = Nothing
	End Sub
	
	Private Sub attach_PR_EmployeePayDefault(entity As PR_EmployeePayDefault)
		Me.SendPropertyChanging
		entity.Main_Departments = Me
	End Sub
	
	Private Sub detach_PR_EmployeePayDefault(entity As PR_EmployeePayDefault)
		Me.SendPropertyChanging
		entity.Main_Departments = Nothing
	End Sub
	
	Private Sub attach_Main_VendorDetails(entity As Main_VendorDetails)
		Me.SendPropertyChanging
		entity.Main_Departments = Me
	End Sub
	
	Private Sub detach_Main_VendorDetails(entity As Main_VendorDetails)
		Me.SendPropertyChanging
		entity.Main_Departments = Nothing
	End Sub
	
	Private Sub attach_PR_PayInformation(entity As PR_PayInformation)
		Me.SendPropertyChanging
		entity.Main_Departments = Me
	End Sub
	
	Private Sub detach_PR_PayInformation(entity As PR_PayInformation)
		Me.SendPropertyChanging
		entity.Main_Departments = Nothing
	End Sub
	
	Private Sub attach_PR_ResAccountInfo(entity As PR_ResAccountInfo)
		Me.SendPropertyChanging
		entity.Main_Departments = Me
	End Sub
	
	Private Sub detach_PR_ResAccountInfo(entity As PR_ResAccountInfo)
		Me.SendPropertyChanging
		entity.Main_Departments = Nothing
	End Sub
	
	''' <summary>
	''' Same pattern as the customer callbacks, for asset rows.
	''' </summary>
	Private Sub attach_GL_Assets(entity As GL_Assets)
		Me.SendPropertyChanging
		entity.Main_Departments = Me
	End Sub
	
	Private Sub detach_GL_Assets(entity As GL_Assets)
		Me.SendPropertyChanging
		entity.Main_Departments = Nothing
	End Sub
	
	Private Sub attach_AP_LedgerDetails(entity As AP_LedgerDetails)
		Me.SendPropertyChanging
		entity.Main_Departments = Me
	End Sub
	
	''' <summary>
	''' Last of the detach handlers; like the others it raises the changing event before clearing
	''' the ledger detail's reference.
	''' </summary>
	Private Sub detach_AP_LedgerDetails(entity As AP_LedgerDetails)
		Me.SendPropertyChanging
		entity.Main_Departments = Nothing
	End Sub
End Class
