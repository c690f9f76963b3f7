' Maps one department row for LINQ to SQL: the scalar columns go to private fields, and ten child
' collections are linked back to this row through its identity Id. Each column setter compares the
' old and new values first. On a real change it raises PropertyChanging, writes the field, then
' raises PropertyChanged, so change tracking sees the object before it is altered. Each EntitySet
' is built in the constructor with a pair of attach/detach callbacks. Adding a child to or
' removing it from a set runs these callbacks, which notify this department and then set or clear
' the child's Main_Departments reference.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Common
Imports System.Data.Linq
Imports System.Linq.Expressions

Namespace WindowsApplication_1099
	
	''' <summary>
	''' With no Name given, the table name defaults to the class name.
	''' </summary>
	<Global.System.Data.Linq.Mapping.TableAttribute()>  _
	Public Class Main_Departments
		Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
		
		''' <summary>
		''' A single shared instance with an empty property name serves every PropertyChanging raise
		''' in every instance, so handlers of that event cannot tell which property is about to
		''' change.
		''' </summary>
		Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
		
		Private _DepartmentName As String
		
		Private _DepartmentID As String
		
		''' <summary>
		''' Holds the database identity; it stays 0 on a new object until an insert is submitted.
		''' </summary>
		Private _Id As Long
		
		Private _CreateDate As System.Nullable(Of Date)
		
		Private _ChangedDate As System.Nullable(Of Date)
		
		''' <summary>
		''' These ten sets are created once in the constructor and never replaced; the collection
		''' setters below only change their contents.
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
		''' Every set must be built here with its callbacks before the object is used, because the
		''' collection getters return the fields directly and would return Nothing otherwise.
		''' </summary>
		Public Sub New()
			MyBase.New
			' The first delegate runs when an entity is added to the set and the second when one
			' is removed, which keeps the child's back-reference matched to this set.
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
		''' The mapping declares at most 30 characters and no nulls, but the setter checks neither
		''' length nor Nothing; the limits live only in the mapping.
		''' </summary>
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentName", DbType:="NVarChar(30) NOT NULL", CanBeNull:=false)>  _
		Public Property DepartmentName() As String
			Get
				Return Me._DepartmentName
			End Get
			Set
				' Shared String.Equals is ordinal and handles Nothing, so "Sales" to "sales"
				' counts as a change, Nothing to Nothing does not, and Nothing to "" does.
				If ((String.Equals(Me._DepartmentName, value) = false)) Then
					Me.SendPropertyChanging
					Me._DepartmentName = value
					Me.SendPropertyChanged(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(72644))
				End If
			End Set
		End Property
		
		''' <summary>
		''' Declared as at most 4 characters and not null. This string is separate from Id, which is
		''' the key the associations below use.
		''' </summary>
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentID", DbType:="NVarChar(4) NOT NULL", CanBeNull:=false)>  _
		Public Property DepartmentID() As String
			Get
				Return Me._DepartmentID
			End Get
			Set
				If ((String.Equals(Me._DepartmentID, value) = false)) Then
					Me.SendPropertyChanging
					Me._DepartmentID = value
					Me.SendPropertyChanged(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(72676))
				End If
			End Set
		End Property
		
		''' <summary>
		''' The database generates this identity, and AutoSync.OnInsert reads it back after an
		''' insert through the _Id storage field, without passing through this setter.
		''' </summary>
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
		Public Property Id() As Long
			Get
				Return Me._Id
			End Get
			Set
				' Events fire only when the number actually differs, so assigning the current Id
				' again raises nothing.
				If ((Me._Id = value)  _
							= false) Then
					Me.SendPropertyChanging
					Me._Id = value
					Me.SendPropertyChanged(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(72704))
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable date with no NOT NULL in its DbType, so the column may hold no value.
		''' </summary>
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")>  _
		Public Property CreateDate() As System.Nullable(Of Date)
			Get
				Return Me._CreateDate
			End Get
			Set
				' Nullable.Equals treats two empty values as equal, so setting Nothing on a date
				' that is already empty raises no events.
				If ((Me._CreateDate.Equals(value) = false)) Then
					Me.SendPropertyChanging
					Me._CreateDate = value
					Me.SendPropertyChanged(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(72712))
				End If
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")>  _
		Public Property ChangedDate() As System.Nullable(Of Date)
			Get
				Return Me._ChangedDate
			End Get
			Set
				If ((Me._ChangedDate.Equals(value) = false)) Then
					Me.SendPropertyChanging
					Me._ChangedDate = value
					Me.SendPropertyChanged(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(72736))
				End If
			End Set
		End Property
		
		''' <summary>
		''' Rows whose IdDepartment equals this Id make up the set, and deleting the department does
		''' not cascade to them.
		''' </summary>
		<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DepartmentID", Storage:="_AR_Customers", ThisKey:="Id,Id,Id,Id,Id", OtherKey:="IdDepartment,IdDepartment,IdDepartment,IdDepartment,IdDepartment", DeleteRule:="NO ACTION")>  _
		Public Property AR_Customers() As EntitySet(Of AR_Customers)
			Get
				Return Me._AR_Customers
			End Get
			Set
				' Assign replaces the contents of the existing set instead of the field, so the
				' set object and its attach/detach callbacks stay the same.
				Me._AR_Customers.Assign(value)
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DepartmentID", Storage:="_AR_SecondLocation", ThisKey:="Id,Id,Id,Id,Id", OtherKey:="IdDepartment,IdDepartment,IdDepartment,IdDepartment,IdDepartment", DeleteRule:="NO ACTION")>  _
		Public Property AR_SecondLocation() As EntitySet(Of AR_SecondLocation)
			Get
				Return Me._AR_SecondLocation
			End Get
			Set
				Me._AR_SecondLocation.Assign(value)
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DepartmentID", Storage:="_GL_Budget", ThisKey:="Id,Id,Id,Id,Id", OtherKey:="IdDepartment,IdDepartment,IdDepartment,IdDepartment,IdDepartment", DeleteRule:="NO ACTION")>  _
		Public Property GL_Budget() As EntitySet(Of GL_Budget)
			Get
				Return Me._GL_Budget
			End Get
			Set
				Me._GL_Budget.Assign(value)
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DepartmentID", Storage:="_GL_Master", ThisKey:="Id,Id,Id,Id,Id", OtherKey:="IdDepartment,IdDepartment,IdDepartment,IdDepartment,IdDepartment", DeleteRule:="NO ACTION")>  _
		Public Property GL_Master() As EntitySet(Of GL_Master)
			Get
				Return Me._GL_Master
			End Get
			Set
				Me._GL_Master.Assign(value)
			End Set
		End Property
		
		''' <summary>
		''' Here the child key is DeptID rather than IdDepartment; it still holds this department's
		''' Id.
		''' </summary>
		<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DepartmentID", Storage:="_PR_EmployeePayDefault", ThisKey:="Id,Id,Id,Id,Id", OtherKey:="DeptID,DeptID,DeptID,DeptID,DeptID", DeleteRule:="NO ACTION")>  _
		Public Property PR_EmployeePayDefault() As EntitySet(Of PR_EmployeePayDefault)
			Get
				Return Me._PR_EmployeePayDefault
			End Get
			Set
				Me._PR_EmployeePayDefault.Assign(value)
			End Set
		End Property
		
		''' <summary>
		''' The child's DepartmentID column is matched to this Id, the numeric identity, not to this
		''' class's DepartmentID string.
		''' </summary>
		<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DeptID", Storage:="_Main_VendorDetails", ThisKey:="Id,Id,Id", OtherKey:="DepartmentID,DepartmentID,DepartmentID", DeleteRule:="NO ACTION")>  _
		Public Property Main_VendorDetails() As EntitySet(Of Main_VendorDetails)
			Get
				Return Me._Main_VendorDetails
			End Get
			Set
				Me._Main_VendorDetails.Assign(value)
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DeptID", Storage:="_PR_PayInformation", ThisKey:="Id,Id,Id", OtherKey:="DeptID,DeptID,DeptID", DeleteRule:="NO ACTION")>  _
		Public Property PR_PayInformation() As EntitySet(Of PR_PayInformation)
			Get
				Return Me._PR_PayInformation
			End Get
			Set
				Me._PR_PayInformation.Assign(value)
			End Set
		End Property
		
		<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DeptID", Storage:="_PR_ResAccountInfo", ThisKey:="Id,Id,Id", OtherKey:="DepartmentID,DepartmentID,DepartmentID", DeleteRule:="NO ACTION")>  _
		Public Property PR_ResAccountInfo() As EntitySet(Of PR_ResAccountInfo)
			Get
				Return Me._PR_ResAccountInfo
			End Get
			Set
				Me._PR_ResAccountInfo.Assign(value)
			End Set
		End Property
		
		''' <summary>
		''' Only this association and the next use a single key pair; GL_Assets links its
		''' DepartmentID column to this Id.
		''' </summary>
		<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="IdDepartment", Storage:="_GL_Assets", ThisKey:="Id", OtherKey:="DepartmentID", DeleteRule:="NO ACTION")>  _
		Public Property GL_Assets() As EntitySet(Of GL_Assets)
			Get
				Return Me._GL_Assets
			End Get
			Set
				Me._GL_Assets.Assign(value)
			End Set
		End Property
		
		''' <summary>
		''' Children are matched on their IdDept column against this Id.
		''' </summary>
		<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idDept", Storage:="_AP_LedgerDetails", ThisKey:="Id", OtherKey:="IdDept", DeleteRule:="NO ACTION")>  _
		Public Property AP_LedgerDetails() As EntitySet(Of AP_LedgerDetails)
			Get
				Return Me._AP_LedgerDetails
			End Get
			Set
				Me._AP_LedgerDetails.Assign(value)
			End Set
		End Property
		
		Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
		
		Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
		
		''' <summary>
		''' Called by every setter just before a field is written, and by every attach/detach
		''' callback before a child's link changes.
		''' </summary>
		Protected Overridable Sub SendPropertyChanging()
			' When no handler is subscribed, nothing is raised and no work is done.
			If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
						= true) Then
				RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
			End If
		End Sub
		
		''' <summary>
		''' Called only after the field holds the new value, so handlers that read the property see
		''' the updated data.
		''' </summary>
		Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
			If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
						= true) Then
				' A new args object is built for each raise, unlike the shared args used for
				' PropertyChanging.
				RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
			End If
		End Sub
		
		''' <summary>
		''' Runs when a customer is added to AR_Customers; this department is reported as changing
		''' before the child's reference is set.
		''' </summary>
		Private Sub attach_AR_Customers(ByVal entity As AR_Customers)
			Me.SendPropertyChanging
			' Points the child back at this department so both sides of the link agree.
			entity.Main_Departments = Me
		End Sub
		
		''' <summary>
		''' Runs when a customer is removed from the set, including removals caused by Assign
		''' replacing the contents.
		''' </summary>
		Private Sub detach_AR_Customers(ByVal entity As AR_Customers)
			Me.SendPropertyChanging
			' Clearing the reference leaves the child linked to no department.
			entity.Main_Departments = Nothing
		End Sub
		
		Private Sub attach_AR_SecondLocation(ByVal entity As AR_SecondLocation)
			Me.SendPropertyChanging
			entity.Main_Departments = Me
		End Sub
		
		Private Sub detach_AR_SecondLocation(ByVal entity As AR_SecondLocation)
			Me.SendPropertyChanging
			entity.Main_Departments = Nothing
		End Sub
		
		Private Sub attach_GL_Budget(ByVal entity As GL_Budget)
			Me.SendPropertyChanging
			entity.Main_Departments = Me
		End Sub
		
		Private Sub detach_GL_Budget(ByVal entity As GL_Budget)
			Me.SendPropertyChanging
			entity.Main_Departments = Nothing
		End Sub
		
		Private Sub attach_GL_Master(ByVal entity As GL_Master)
			Me.SendPropertyChanging
			entity.Main_Departments = Me
		End Sub
		
		Private Sub detach_GL_Master(ByVal entity As GL_Master)
			Me.SendPropertyChanging
			entity.Main_Departments = Nothing
		End Sub
		
		''' <summary>
		''' Same attach pattern for pay defaults, whose key column is DeptID.
		''' </summary>
		Private Sub attach_PR_EmployeePayDefault(ByVal entity As PR_EmployeePayDefault)
			Me.SendPropertyChanging
			entity.Main_Departments = Me
		End Sub
		
		Private Sub detach_PR_EmployeePayDefault(ByVal entity As PR_EmployeePayDefault)
			Me.SendPropertyChanging
			entity.Main_Departments = Nothing
		End Sub
		
		Private Sub attach_Main_VendorDetails(ByVal entity As Main_VendorDetails)
			Me.SendPropertyChanging
			entity.Main_Departments = Me
		End Sub
		
		Private Sub detach_Main_VendorDetails(ByVal entity As Main_VendorDetails)
			Me.SendPropertyChanging
			entity.Main_Departments = Nothing
		End Sub
		
		Private Sub attach_PR_PayInformation(ByVal entity As PR_PayInformation)
			Me.SendPropertyChanging
			entity.Main_Departments = Me
		End Sub
		
		Private Sub detach_PR_PayInformation(ByVal entity As PR_PayInformation)
			Me.SendPropertyChanging
			entity.Main_Departments = Nothing
		End Sub
		
		''' <summary>
		''' Attach for PR_ResAccountInfo, whose key column is DepartmentID.
		''' </summary>
		Private Sub attach_PR_ResAccountInfo(ByVal entity As PR_ResAccountInfo)
			Me.SendPropertyChanging
			entity.Main_Departments = Me
		End Sub
		
		Private Sub detach_PR_ResAccountInfo(ByVal entity As PR_ResAccountInfo)
			Me.SendPropertyChanging
			entity.Main_Departments = Nothing
		End Sub
		
		''' <summary>
		''' Attach for GL_Assets, the single-key association; this department is marked as changing
		''' before the link is set.
		''' </summary>
		Private Sub attach_GL_Assets(ByVal entity As GL_Assets)
			Me.SendPropertyChanging
			entity.Main_Departments = Me
		End Sub
		
		Private Sub detach_GL_Assets(ByVal entity As GL_Assets)
			Me.SendPropertyChanging
			entity.Main_Departments = Nothing
		End Sub
		
		''' <summary>
		''' Attach for ledger detail rows matched on IdDept.
		''' </summary>
		Private Sub attach_AP_LedgerDetails(ByVal entity As AP_LedgerDetails)
			Me.SendPropertyChanging
			entity.Main_Departments = Me
		End Sub
		
		''' <summary>
		''' Detach for ledger detail rows; like every detach here, it raises PropertyChanging on
		''' this department and then clears the child's Main_Departments.
		''' </summary>
		Private Sub detach_AP_LedgerDetails(ByVal entity As AP_LedgerDetails)
			Me.SendPropertyChanging
			entity.Main_Departments = Nothing
		End Sub
	End Class
End Namespace
