' A LINQ to SQL entity for description rows. Each row has a database-generated identity key, a
' small code number, optional create and change timestamps, and two text fields of up to 40
' characters. Each scalar setter compares the new value with the stored one and acts only on a
' real change. It raises PropertyChanging before the write and PropertyChanged after it, so a
' DataContext can record the original values and mark the row modified. Eleven EntitySet
' properties hold child rows that point back at this description, and the constructor wires each
' set to an attach and a detach callback.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions

''' <summary>
''' With no Name given, the table name defaults to the class name.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute> _
Public Class PR_Descriptions
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	''' <summary>
	''' One shared instance with an empty property name is reused for every changing notification,
	''' so no object is allocated per change. The notification only tells listeners that something
	''' on this entity is about to change.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	''' <summary>
	''' Maps a SmallInt NOT NULL column and stays 0 on a new object until it is assigned.
	''' </summary>
	Private _CodeID As Int16
	
	''' <summary>
	''' Stays 0 on a new object until SubmitChanges inserts the row, because the database supplies
	''' the value.
	''' </summary>
	Private _Id As Long
	
	''' <summary>
	''' Nothing here is written as NULL to the DateTime column.
	''' </summary>
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangedDate As System.Nullable(Of Date)
	
	Private _Description As String
	
	Private _AlternateName As String
	
	''' <summary>
	''' The constructor creates each EntitySet once, and the set is never replaced; the property
	''' setters below copy into it with Assign instead.
	''' </summary>
	Private _PR_DeductionInformation As EntitySet(Of PR_DeductionInformation)
	
	Private _PR_EmployeeMiscDefault As EntitySet(Of PR_EmployeeMiscDefault)
	
	Private _PR_EmployeePayDefault As EntitySet(Of PR_EmployeePayDefault)
	
	Private _PR_EmployeePreTaxDefault As EntitySet(Of PR_EmployeePreTaxDefault)
	
	Private _PR_MiscDeduction As EntitySet(Of PR_MiscDeduction)
	
	Private _PR_PayInformation As EntitySet(Of PR_PayInformation)
	
	Private _PR_PayType As EntitySet(Of PR_PayType)
	
	Private _PR_PreTaxDeduction As EntitySet(Of PR_PreTaxDeduction)
	
	Private _PR_TaxInformation As EntitySet(Of PR_TaxInformation)
	
	Private _PR_ResAccountInfo As EntitySet(Of PR_ResAccountInfo)
	
	Private _PR_StateTaxInfo As EntitySet(Of PR_StateTaxInfo)
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' Builds every child collection up front, so each association property returns a usable,
	''' initially empty set on a new object.
	''' </summary>
	Public Sub New()
		MyBase.New
		' The first callback runs when an item is added to the set, and the second runs when an
		' item is removed.
		Me._PR_DeductionInformation = New System.Data.Linq.EntitySet(Of PR_DeductionInformation)(AddressOf Me.attach_DeductionInformation, AddressOf Me.detach_DeductionInformation)
		Me._PR_EmployeeMiscDefault = New System.Data.Linq.EntitySet(Of PR_EmployeeMiscDefault)(AddressOf Me.attach_EmployeeMiscDefault, AddressOf Me.detach_EmployeeMiscDefault)
		Me._PR_EmployeePayDefault = New System.Data.Linq.EntitySet(Of PR_EmployeePayDefault)(AddressOf Me.attach_EmployeePayDefault, AddressOf Me.detach_EmployeePayDefault)
		Me._PR_EmployeePreTaxDefault = New System.Data.Linq.EntitySet(Of PR_EmployeePreTaxDefault)(AddressOf Me.attach_EmployeePreTaxDefault, AddressOf Me.detach_EmployeePreTaxDefault)
		Me._PR_MiscDeduction = New System.Data.Linq.EntitySet(Of PR_MiscDeduction)(AddressOf Me.attach_MiscDeduction, AddressOf Me.detach_MiscDeduction)
		Me._PR_PayInformation = New System.Data.Linq.EntitySet(Of PR_PayInformation)(AddressOf Me.attach_PayInformation, AddressOf Me.detach_PayInformation)
		Me._PR_PayType = New System.Data.Linq.EntitySet(Of PR_PayType)(AddressOf Me.attach_PayType, AddressOf Me.detach_PayType)
		Me._PR_PreTaxDeduction = New System.Data.Linq.EntitySet(Of PR_PreTaxDeduction)(AddressOf Me.attach_PreTaxDeduction, AddressOf Me.detach_PreTaxDeduction)
		Me._PR_TaxInformation = New System.Data.Linq.EntitySet(Of PR_TaxInformation)(AddressOf Me.attach_TaxInformation, AddressOf Me.detach_TaxInformation)
		Me._PR_ResAccountInfo = New System.Data.Linq.EntitySet(Of PR_ResAccountInfo)(AddressOf Me.attach_ResAccountInfo, AddressOf Me.detach_ResAccountInfo)
		' Without these callbacks, adding a child to a set would leave that child's back-reference
		' unset.
		Me._PR_StateTaxInfo = New System.Data.Linq.EntitySet(Of PR_StateTaxInfo)(AddressOf Me.attach_StateTaxInfo, AddressOf Me.detach_StateTaxInfo)
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CodeID", DbType:="SmallInt NOT NULL")> _
	Public Property CodeID() As Int16
		Get
			Return Me._CodeID
		End Get
		Set
			' The setter acts only when the value differs. Setting CodeID to 5 when it already
			' holds 5 raises no events, and the row is not marked modified.
			If ((Me._CodeID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CodeID = value
				Me.SendPropertyChanged("CodeID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The column is named "id". IsDbGenerated leaves it out of INSERT statements, and
	''' AutoSync.OnInsert copies the new identity back into _Id after the insert.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)> _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")> _
	Public Property CreateDate() As System.Nullable(Of Date)
		Get
			Return Me._CreateDate
		End Get
		Set
			' Nullable Equals treats two Nothing values as equal and Nothing versus a date as
			' different. Clearing a set date therefore counts as a change and raises both events.
			If (Me._CreateDate.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._CreateDate = value
				Me.SendPropertyChanged("CreateDate")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")> _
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
	''' The setter does not check length; the 40-character limit applies only when the row is
	''' written.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(40)")> _
	Public Property Description() As String
		Get
			Return Me._Description
		End Get
		Set
			' String.Equals is an ordinal, case-sensitive comparison. Changing "abc" to "ABC", or
			' Nothing to an empty string, counts as a change.
			If (String.Equals(Me._Description, value) = false) Then
				Me.SendPropertyChanging
				Me._Description = value
				Me.SendPropertyChanged("Description")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AlternateName", DbType:="NVarChar(40)")> _
	Public Property AlternateName() As String
		Get
			Return Me._AlternateName
		End Get
		Set
			If (String.Equals(Me._AlternateName, value) = false) Then
				Me.SendPropertyChanging
				Me._AlternateName = value
				Me.SendPropertyChanged("AlternateName")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Links this row's Id to the IdDescription column of PR_DeductionInformation rows. NO ACTION
	''' means deleting a description does not cascade to these children.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_DeductionInformation", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")> _
	Public Property PR_DeductionInformation() As EntitySet(Of PR_DeductionInformation)
		Get
			Return Me._PR_DeductionInformation
		End Get
		Set
			' Assign makes the set's contents match the given sequence. Each item removed fires
			' the detach callback, and each item added fires the attach callback.
			Me._PR_DeductionInformation.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' Children are matched through their DedTypeID column rather than IdDescription.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_EmployeeMiscDefault", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID", DeleteRule:="NO ACTION")> _
	Public Property PR_EmployeeMiscDefault() As EntitySet(Of PR_EmployeeMiscDefault)
		Get
			Return Me._PR_EmployeeMiscDefault
		End Get
		Set
			Me._PR_EmployeeMiscDefault.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' Children are matched through their PayID column.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_EmployeePayDefault", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="PayID,PayID,PayID,PayID,PayID,PayID,PayID,PayID,PayID", DeleteRule:="NO ACTION")> _
	Public Property PR_EmployeePayDefault() As EntitySet(Of PR_EmployeePayDefault)
		Get
			Return Me._PR_EmployeePayDefault
		End Get
		Set
			Me._PR_EmployeePayDefault.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' Children are matched through their PreTaxID column.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_EmployeePreTaxDefault", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID", DeleteRule:="NO ACTION")> _
	Public Property PR_EmployeePreTaxDefault() As EntitySet(Of PR_EmployeePreTaxDefault)
		Get
			Return Me._PR_EmployeePreTaxDefault
		End Get
		Set
			Me._PR_EmployeePreTaxDefault.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' Like the deduction information set, this one matches children whose IdDescription equals
	''' this row's Id.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_MiscDeduction", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")> _
	Public Property PR_MiscDeduction() As EntitySet(Of PR_MiscDeduction)
		Get
			Return Me._PR_MiscDeduction
		End Get
		Set
			Me._PR_MiscDeduction.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_PayInformation", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")> _
	Public Property PR_PayInformation() As EntitySet(Of PR_PayInformation)
		Get
			Return Me._PR_PayInformation
		End Get
		Set
			Me._PR_PayInformation.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' Pay types that carry this description are found by their IdDescription.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_PayType", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")> _
	Public Property PR_PayType() As EntitySet(Of PR_PayType)
		Get
			Return Me._PR_PayType
		End Get
		Set
			Me._PR_PayType.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_PreTaxDeduction", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")> _
	Public Property PR_PreTaxDeduction() As EntitySet(Of PR_PreTaxDeduction)
		Get
			Return Me._PR_PreTaxDeduction
		End Get
		Set
			Me._PR_PreTaxDeduction.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_TaxInformation", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")> _
	Public Property PR_TaxInformation() As EntitySet(Of PR_TaxInformation)
		Get
			Return Me._PR_TaxInformation
		End Get
		Set
			Me._PR_TaxInformation.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' A child's CodeID is compared with this row's Id, not with this row's CodeID property. A
	''' child with CodeID 7 belongs to the description whose Id is 7.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="TypeID", Storage:="_PR_ResAccountInfo", ThisKey:="Id,Id", OtherKey:="CodeID,CodeID", DeleteRule:="NO ACTION")> _
	Public Property PR_ResAccountInfo() As EntitySet(Of PR_ResAccountInfo)
		Get
			Return Me._PR_ResAccountInfo
		End Get
		Set
			Me._PR_ResAccountInfo.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' Children are matched through their TaxID column against this row's Id.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="TypeID", Storage:="_PR_StateTaxInfo", ThisKey:="Id,Id", OtherKey:="TaxID,TaxID", DeleteRule:="NO ACTION")> _
	Public Property PR_StateTaxInfo() As EntitySet(Of PR_StateTaxInfo)
		Get
			Return Me._PR_StateTaxInfo
		End Get
		Set
			Me._PR_StateTaxInfo.Assign(value)
		End Set
	End Property
	
	''' <summary>
	''' Skips the raise when no handler is attached, which is the case before a DataContext starts
	''' tracking the entity.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		If ((Me.PropertyChangingEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	''' <summary>
	''' Unlike the changing event, this one gets fresh arguments carrying the property name, so
	''' bound listeners know which value to refresh.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(propertyName As String)
		If ((Me.PropertyChangedEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
	''' <summary>
	''' Raises PropertyChanging on this description before the child's reference is set, so the
	''' change is recorded on this side as well. It then points the child at this description
	''' through the child's PR_Descriptions property.
	''' </summary>
	Private Sub attach_DeductionInformation(ByVal entity As PR_DeductionInformation)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Me
	End Sub
	
	''' <summary>
	''' Runs when a child is removed from the set or dropped by Assign, and clears the child's
	''' reference to any description.
	''' </summary>
	Private Sub detach_DeductionInformation(ByVal entity As PR_DeductionInformation)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Nothing
	End Sub
	
	''' <summary>
	''' Each remaining attach and detach pair follows the same two steps, with changing raised first
	''' and then the child's reference set or cleared.
	''' </summary>
	Private Sub attach_EmployeeMiscDefault(ByVal entity As PR_EmployeeMiscDefault)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Me
	End Sub
	
	Private Sub detach_EmployeeMiscDefault(ByVal entity As PR_EmployeeMiscDefault)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Nothing
	End Sub
	
	''' <summary>
	''' Children added to PR_EmployeePayDefault are linked back to this description here.
	''' </summary>
	Private Sub attach_EmployeePayDefault(ByVal entity As PR_EmployeePayDefault)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Me
	End Sub
	
	Private Sub detach_EmployeePayDefault(ByVal entity As PR_EmployeePayDefault)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Nothing
	End Sub
	
	Private Sub attach_EmployeePreTaxDefault(ByVal entity As PR_EmployeePreTaxDefault)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Me
	End Sub
	
	Private Sub detach_EmployeePreTaxDefault(ByVal entity As PR_EmployeePreTaxDefault)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Nothing
	End Sub
	
	Private Sub attach_MiscDeduction(ByVal entity As PR_MiscDeduction)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Me
	End Sub
	
	Private Sub detach_MiscDeduction(ByVal entity As PR_MiscDeduction)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Nothing
	End Sub
	
	Private Sub attach_PayInformation(ByVal entity As PR_PayInformation)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Me
	End Sub
	
	Private Sub detach_PayInformation(ByVal entity As PR_PayInformation)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Nothing
	End Sub
	
	''' <summary>
	''' Pay types added to this set take this description as their PR_Descriptions.
	''' </summary>
	Private Sub attach_PayType(ByVal entity As PR_PayType)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Me
	End Sub
	
	Private Sub detach_PayType(ByVal entity As PR_PayType)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Nothing
	End Sub
	
	Private Sub attach_PreTaxDeduction(ByVal entity As PR_PreTaxDeduction)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Me
	End Sub
	
	Private Sub detach_PreTaxDeduction(ByVal entity As PR_PreTaxDeduction)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Nothing
	End Sub
	
	Private Sub attach_TaxInformation(ByVal entity As PR_TaxInformation)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Me
	End Sub
	
	Private Sub detach_TaxInformation(ByVal entity As PR_TaxInformation)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Nothing
	End Sub
	
	''' <summary>
	''' The back-reference is set through PR_Descriptions, even though this association matches on
	''' the child's CodeID.
	''' </summary>
	Private Sub attach_ResAccountInfo(ByVal entity As PR_ResAccountInfo)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Me
	End Sub
	
	Private Sub detach_ResAccountInfo(ByVal entity As PR_ResAccountInfo)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Nothing
	End Sub
	
	''' <summary>
	''' State tax rows added to the set are linked back here, matched on their TaxID.
	''' </summary>
	Private Sub attach_StateTaxInfo(ByVal entity As PR_StateTaxInfo)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Me
	End Sub
	
	''' <summary>
	''' Clears the state tax row's link when it leaves the set. This is the last of the detach
	''' callbacks wired up in the constructor.
	''' </summary>
	Private Sub detach_StateTaxInfo(ByVal entity As PR_StateTaxInfo)
		Me.SendPropertyChanging
		entity.PR_Descriptions = Nothing
	End Sub
End Class
