Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions

''' <summary>
''' No Name is given, so the table name is taken from the class name, PR_Descriptions.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute> _
Public Class PR_Descriptions
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	''' <summary>
	''' One instance is shared by every entity, so raising a change notice allocates nothing
	''' new.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _CodeID As Int16
	
	Private _Id As Long
	
	Private _CreateDate As System.Nullable(Of Date)
	
	Private _ChangedDate As System.Nullable(Of Date)
	
	Private _Description As String
	
	Private _AlternateName As String
	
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
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' SmallInt NOT NULL limits this to -32768 through 32767, and it can never be Nothing.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CodeID", DbType:="SmallInt NOT NULL")> _
	Public Property CodeID() As Int16
		Get
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' The database assigns this identity value. AutoSync.OnInsert reads it back after
	''' SubmitChanges inserts the row, so a new, unsaved record still holds 0. The table column
	''' is named id.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)> _
	Public Property Id() As Long
		Get
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' SQL DateTime has a narrower range than Date, so Date.MinValue cannot be stored. Leave
	''' the value Nothing when there is no date.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreateDate", DbType:="DateTime")> _
	Public Property CreateDate() As System.Nullable(Of Date)
		Get
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChangedDate", DbType:="DateTime")> _
	Public Property ChangedDate() As System.Nullable(Of Date)
		Get
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' The column holds at most 40 characters. Nothing here checks the length, so a longer
	''' value is rejected by the database when changes are submitted.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(40)")> _
	Public Property Description() As String
		Get
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' The same 40-character column limit as Description applies.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AlternateName", DbType:="NVarChar(40)")> _
	Public Property AlternateName() As String
		Get
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' LINQ to SQL pairs ThisKey and OtherKey members by position, so both lists must keep the
	''' same count. Here each Id matches a child row's IdDescription. DeleteRule only describes
	''' the foreign key; LINQ to SQL does not delete child rows along with this record.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_DeductionInformation", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")> _
	Public Property PR_DeductionInformation() As EntitySet(Of PR_DeductionInformation)
		Get
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' Children match on DedTypeID rather than IdDescription.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_EmployeeMiscDefault", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID", DeleteRule:="NO ACTION")> _
	Public Property PR_EmployeeMiscDefault() As EntitySet(Of PR_EmployeeMiscDefault)
		Get
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' Children match on PayID rather than IdDescription.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_EmployeePayDefault", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="PayID,PayID,PayID,PayID,PayID,PayID,PayID,PayID,PayID", DeleteRule:="NO ACTION")> _
	Public Property PR_EmployeePayDefault() As EntitySet(Of PR_EmployeePayDefault)
		Get
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' Children match on PreTaxID rather than IdDescription.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_EmployeePreTaxDefault", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID", DeleteRule:="NO ACTION")> _
	Public Property PR_EmployeePreTaxDefault() As EntitySet(Of PR_EmployeePreTaxDefault)
		Get
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_MiscDeduction", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")> _
	Public Property PR_MiscDeduction() As EntitySet(Of PR_MiscDeduction)
		Get
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_PayInformation", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")> _
	Public Property PR_PayInformation() As EntitySet(Of PR_PayInformation)
		Get
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_PayType", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")> _
	Public Property PR_PayType() As EntitySet(Of PR_PayType)
		Get
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_PreTaxDeduction", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")> _
	Public Property PR_PreTaxDeduction() As EntitySet(Of PR_PreTaxDeduction)
		Get
		End Get
		Set
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_TaxInformation", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")> _
	Public Property PR_TaxInformation() As EntitySet(Of PR_TaxInformation)
		Get
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' Children are matched on their CodeID against this record's Id, not against this record's
	''' CodeID.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="TypeID", Storage:="_PR_ResAccountInfo", ThisKey:="Id,Id", OtherKey:="CodeID,CodeID", DeleteRule:="NO ACTION")> _
	Public Property PR_ResAccountInfo() As EntitySet(Of PR_ResAccountInfo)
		Get
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' Children match when their TaxID equals this record's Id.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="TypeID", Storage:="_PR_StateTaxInfo", ThisKey:="Id,Id", OtherKey:="TaxID,TaxID", DeleteRule:="NO ACTION")> _
	Public Property PR_StateTaxInfo() As EntitySet(Of PR_StateTaxInfo)
		Get
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' Raise this before a mapped backing field is assigned. A DataContext tracks an entity
	''' that implements INotifyPropertyChanging through this event instead of keeping a copy of
	''' its original values.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		
	End Sub
	
	''' <summary>
	''' Raise this after the field is set. propertyName must match the property's name so bound
	''' Windows Forms controls refresh the right value.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(propertyName As String)
		
	End Sub
	
	Private Sub attach_DeductionInformation(ByVal entity As PR_DeductionInformation)
	End Sub
	
	Private Sub detach_DeductionInformation(ByVal entity As PR_DeductionInformation)
	End Sub
	
	Private Sub attach_EmployeeMiscDefault(ByVal entity As PR_EmployeeMiscDefault)
	End Sub
	
	Private Sub detach_EmployeeMiscDefault(ByVal entity As PR_EmployeeMiscDefault)
	End Sub
	
	Private Sub attach_EmployeePayDefault(ByVal entity As PR_EmployeePayDefault)
	End Sub
	
	Private Sub detach_EmployeePayDefault(ByVal entity As PR_EmployeePayDefault)
	End Sub
	
	Private Sub attach_EmployeePreTaxDefault(ByVal entity As PR_EmployeePreTaxDefault)
	End Sub
	
	Private Sub detach_EmployeePreTaxDefault(ByVal entity As PR_EmployeePreTaxDefault)
	End Sub
	
	Private Sub attach_MiscDeduction(ByVal entity As PR_MiscDeduction)
	End Sub
	
	Private Sub detach_MiscDeduction(ByVal entity As PR_MiscDeduction)
	End Sub
	
	Private Sub attach_PayInformation(ByVal entity As PR_PayInformation)
	End Sub
	
	Private Sub detach_PayInformation(ByVal entity As PR_PayInformation)
	End Sub
	
	Private Sub attach_PayType(ByVal entity As PR_PayType)
	End Sub
	
	Private Sub detach_PayType(ByVal entity As PR_PayType)
	End Sub
	
	Private Sub attach_PreTaxDeduction(ByVal entity As PR_PreTaxDeduction)
	End Sub
	
	Private Sub detach_PreTaxDeduction(ByVal entity As PR_PreTaxDeduction)
	End Sub
	
	Private Sub attach_TaxInformation(ByVal entity As PR_TaxInformation)
	End Sub
	
	Private Sub detach_TaxInformation(ByVal entity As PR_TaxInformation)
	End Sub
	
	Private Sub attach_ResAccountInfo(ByVal entity As PR_ResAccountInfo)
	End Sub
	
	Private Sub detach_ResAccountInfo(ByVal entity As PR_ResAccountInfo)
	End Sub
	
	Private Sub attach_StateTaxInfo(ByVal entity As PR_StateTaxInfo)
	End Sub
	
	Private Sub detach_StateTaxInfo(ByVal entity As PR_StateTaxInfo)
	End Sub
End Class
