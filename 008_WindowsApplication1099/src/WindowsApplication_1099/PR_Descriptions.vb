' Maps one row of a database table to an object for LINQ to SQL, with five scalar columns and
' eleven child collections linked to this row's Id. Each scalar setter compares the new value with
' the stored one and, only if they differ, raises PropertyChanging, writes the field, then raises
' PropertyChanged, so a change tracker listening to these events sees the row as modified. Each
' child collection is an EntitySet created once in the constructor with an attach and a detach
' callback. Adding a child to a set points that child's PR_Descriptions reference at this object,
' and removing it clears that reference, so both sides of the link stay in step.
Namespace WindowsApplication_1099
''' <summary>
''' With no Name given, LINQ to SQL maps the class to a table of the same name as the class.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class PR_Descriptions
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared, read-only-in-practice argument object with an empty property name is reused for
    ''' every PropertyChanging event, so no allocation happens per change and listeners are told
    ''' only that something on the object is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    ''' <summary>
    ''' Backing fields hold the column values; the properties below are the only code here that
    ''' writes them after construction, which keeps every change going through the notification
    ''' path.
    ''' </summary>
    Private _CodeID As Short
    
    ''' <summary>
    ''' Filled by the database on insert rather than by callers, per the Id column mapping below.
    ''' </summary>
    Private _Id As Long
    
    Private _CreateDate As System.Nullable(Of Date)
    
    Private _ChangedDate As System.Nullable(Of Date)
    
    Private _Description As String
    
    Private _AlternateName As String
    
    ''' <summary>
    ''' The EntitySet fields are set once in the constructor and never reassigned; the collection
    ''' setters below change their contents instead.
    ''' </summary>
    Private _PR_DeductionInformation As System.Data.Linq.EntitySet(Of PR_DeductionInformation)
    
    Private _PR_EmployeeMiscDefault As System.Data.Linq.EntitySet(Of PR_EmployeeMiscDefault)
    
    Private _PR_EmployeePayDefault As System.Data.Linq.EntitySet(Of PR_EmployeePayDefault)
    
    Private _PR_EmployeePreTaxDefault As System.Data.Linq.EntitySet(Of PR_EmployeePreTaxDefault)
    
    Private _PR_MiscDeduction As System.Data.Linq.EntitySet(Of PR_MiscDeduction)
    
    Private _PR_PayInformation As System.Data.Linq.EntitySet(Of PR_PayInformation)
    
    Private _PR_PayType As System.Data.Linq.EntitySet(Of PR_PayType)
    
    Private _PR_PreTaxDeduction As System.Data.Linq.EntitySet(Of PR_PreTaxDeduction)
    
    Private _PR_TaxInformation As System.Data.Linq.EntitySet(Of PR_TaxInformation)
    
    Private _PR_ResAccountInfo As System.Data.Linq.EntitySet(Of PR_ResAccountInfo)
    
    Private _PR_StateTaxInfo As System.Data.Linq.EntitySet(Of PR_StateTaxInfo)
    
    ''' <summary>
    ''' Wires each EntitySet to its attach and detach callbacks before any caller can touch the
    ''' collections, so children added later are always linked back to this object.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me._PR_DeductionInformation = New System.Data.Linq.EntitySet(Of PR_DeductionInformation)(AddressOf Me.attach_PR_DeductionInformation, AddressOf Me.detach_PR_DeductionInformation)
        Me._PR_EmployeeMiscDefault = New System.Data.Linq.EntitySet(Of PR_EmployeeMiscDefault)(AddressOf Me.attach_PR_EmployeeMiscDefault, AddressOf Me.detach_PR_EmployeeMiscDefault)
        Me._PR_EmployeePayDefault = New System.Data.Linq.EntitySet(Of PR_EmployeePayDefault)(AddressOf Me.attach_PR_EmployeePayDefault, AddressOf Me.detach_PR_EmployeePayDefault)
        Me._PR_EmployeePreTaxDefault = New System.Data.Linq.EntitySet(Of PR_EmployeePreTaxDefault)(AddressOf Me.attach_PR_EmployeePreTaxDefault, AddressOf Me.detach_PR_EmployeePreTaxDefault)
        Me._PR_MiscDeduction = New System.Data.Linq.EntitySet(Of PR_MiscDeduction)(AddressOf Me.attach_PR_MiscDeduction, AddressOf Me.detach_PR_MiscDeduction)
        Me._PR_PayInformation = New System.Data.Linq.EntitySet(Of PR_PayInformation)(AddressOf Me.attach_PR_PayInformation, AddressOf Me.detach_PR_PayInformation)
        Me._PR_PayType = New System.Data.Linq.EntitySet(Of PR_PayType)(AddressOf Me.attach_PR_PayType, AddressOf Me.detach_PR_PayType)
        Me._PR_PreTaxDeduction = New System.Data.Linq.EntitySet(Of PR_PreTaxDeduction)(AddressOf Me.attach_PR_PreTaxDeduction, AddressOf Me.detach_PR_PreTaxDeduction)
        Me._PR_TaxInformation = New System.Data.Linq.EntitySet(Of PR_TaxInformation)(AddressOf Me.attach_PR_TaxInformation, AddressOf Me.detach_PR_TaxInformation)
        Me._PR_ResAccountInfo = New System.Data.Linq.EntitySet(Of PR_ResAccountInfo)(AddressOf Me.attach_PR_ResAccountInfo, AddressOf Me.detach_PR_ResAccountInfo)
        Me._PR_StateTaxInfo = New System.Data.Linq.EntitySet(Of PR_StateTaxInfo)(AddressOf Me.attach_PR_StateTaxInfo, AddressOf Me.detach_PR_StateTaxInfo)
    End Sub
    
    ''' <summary>
    ''' SmallInt NOT NULL maps to Short, so CodeID has no null state and defaults to 0 on a new
    ''' object.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CodeID", DbType:="SmallInt NOT NULL")>  _
    Public Property CodeID() As Short
        Get
            Return Me._CodeID
        End Get
        Set
            ' Skips notifications when the value is unchanged; for example, setting CodeID to 5
            ' while it already holds 5 raises no events and leaves the row unmarked.
            If ((Me._CodeID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CodeID = value
                Me.SendPropertyChanged("CodeID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The column is named id in the database, is the primary key and an identity; AutoSync
    ''' OnInsert has LINQ to SQL read the generated value back into _Id after the row is inserted,
    ''' so Id is 0 until then.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Same guard as CodeID: only a different Long value raises the changing and changed
            ' events.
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
            ' Nullable Equals treats two empty values as equal and an empty value as different
            ' from any date, so changing Nothing to a date, or a date to Nothing, both count as
            ' changes.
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
            ' Uses the same Nullable comparison as CreateDate; setting the identical date again
            ' raises nothing.
            If (Me._ChangedDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ChangedDate = value
                Me.SendPropertyChanged("ChangedDate")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NVarChar(40) describes the column only; the setter does not check or trim length, so longer
    ''' text is passed on to the database unchanged.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(40)")>  _
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set
            ' The shared String.Equals accepts Nothing on either side and compares
            ' case-sensitively, so changing "abc" to "ABC" counts as a change, while Nothing to
            ' Nothing does not.
            If (String.Equals(Me._Description, value) = false) Then
                Me.SendPropertyChanging
                Me._Description = value
                Me.SendPropertyChanged("Description")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AlternateName", DbType:="NVarChar(40)")>  _
    Public Property AlternateName() As String
        Get
            Return Me._AlternateName
        End Get
        Set
            ' Same null-tolerant, case-sensitive comparison as Description.
            If (String.Equals(Me._AlternateName, value) = false) Then
                Me.SendPropertyChanging
                Me._AlternateName = value
                Me.SendPropertyChanged("AlternateName")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Links this row's Id to the child's IdDescription column; with DeleteRule NO ACTION, the
    ''' mapping declares no cascading delete for the children.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_DeductionInformation", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")>  _
    Public Property PR_DeductionInformation() As System.Data.Linq.EntitySet(Of PR_DeductionInformation)
        Get
            Return Me._PR_DeductionInformation
        End Get
        Set
            ' Assign replaces the contents of the existing set instead of swapping the field, so
            ' the attach and detach callbacks stay wired and run for each item added or removed.
            Me._PR_DeductionInformation.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Same pattern, but children match on DedTypeID instead of IdDescription.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_EmployeeMiscDefault", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID,DedTypeID", DeleteRule:="NO ACTION")>  _
    Public Property PR_EmployeeMiscDefault() As System.Data.Linq.EntitySet(Of PR_EmployeeMiscDefault)
        Get
            Return Me._PR_EmployeeMiscDefault
        End Get
        Set
            Me._PR_EmployeeMiscDefault.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Children here match this row's Id on PayID.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_EmployeePayDefault", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="PayID,PayID,PayID,PayID,PayID,PayID,PayID,PayID,PayID", DeleteRule:="NO ACTION")>  _
    Public Property PR_EmployeePayDefault() As System.Data.Linq.EntitySet(Of PR_EmployeePayDefault)
        Get
            Return Me._PR_EmployeePayDefault
        End Get
        Set
            Me._PR_EmployeePayDefault.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Children here match this row's Id on PreTaxID.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_EmployeePreTaxDefault", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID,PreTaxID", DeleteRule:="NO ACTION")>  _
    Public Property PR_EmployeePreTaxDefault() As System.Data.Linq.EntitySet(Of PR_EmployeePreTaxDefault)
        Get
            Return Me._PR_EmployeePreTaxDefault
        End Get
        Set
            Me._PR_EmployeePreTaxDefault.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Children match on IdDescription, like PR_DeductionInformation.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_MiscDeduction", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")>  _
    Public Property PR_MiscDeduction() As System.Data.Linq.EntitySet(Of PR_MiscDeduction)
        Get
            Return Me._PR_MiscDeduction
        End Get
        Set
            Me._PR_MiscDeduction.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Children match on IdDescription.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_PayInformation", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")>  _
    Public Property PR_PayInformation() As System.Data.Linq.EntitySet(Of PR_PayInformation)
        Get
            Return Me._PR_PayInformation
        End Get
        Set
            Me._PR_PayInformation.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Children match on IdDescription.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_PayType", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")>  _
    Public Property PR_PayType() As System.Data.Linq.EntitySet(Of PR_PayType)
        Get
            Return Me._PR_PayType
        End Get
        Set
            Me._PR_PayType.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Children match on IdDescription.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_PreTaxDeduction", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")>  _
    Public Property PR_PreTaxDeduction() As System.Data.Linq.EntitySet(Of PR_PreTaxDeduction)
        Get
            Return Me._PR_PreTaxDeduction
        End Get
        Set
            Me._PR_PreTaxDeduction.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Children match on IdDescription.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DescriptionID", Storage:="_PR_TaxInformation", ThisKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", OtherKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", DeleteRule:="NO ACTION")>  _
    Public Property PR_TaxInformation() As System.Data.Linq.EntitySet(Of PR_TaxInformation)
        Get
            Return Me._PR_TaxInformation
        End Get
        Set
            Me._PR_TaxInformation.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Mapped under the association name TypeID, this set pairs this row's Id with the child's
    ''' CodeID column rather than with this class's own CodeID property.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="TypeID", Storage:="_PR_ResAccountInfo", ThisKey:="Id,Id", OtherKey:="CodeID,CodeID", DeleteRule:="NO ACTION")>  _
    Public Property PR_ResAccountInfo() As System.Data.Linq.EntitySet(Of PR_ResAccountInfo)
        Get
            Return Me._PR_ResAccountInfo
        End Get
        Set
            Me._PR_ResAccountInfo.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Also named TypeID; children match this row's Id on their TaxID column.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="TypeID", Storage:="_PR_StateTaxInfo", ThisKey:="Id,Id", OtherKey:="TaxID,TaxID", DeleteRule:="NO ACTION")>  _
    Public Property PR_StateTaxInfo() As System.Data.Linq.EntitySet(Of PR_StateTaxInfo)
        Get
            Return Me._PR_StateTaxInfo
        End Get
        Set
            Me._PR_StateTaxInfo.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' Raised before a scalar value or a child link changes.
    ''' </summary>
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    ''' <summary>
    ''' Raised after a scalar value changes, carrying that property's name; the collection callbacks
    ''' do not raise it.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Raises the changing event only when a handler is subscribed, always passing the shared
    ''' empty-name arguments.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' Builds a new argument object per call, so each listener receives the name of the property
    ''' that just changed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
    ''' <summary>
    ''' Called by the EntitySet when a child is added; the parent's changing event fires first, then
    ''' the child's PR_Descriptions reference is set to this object.
    ''' </summary>
    Private Sub attach_PR_DeductionInformation(ByVal entity As PR_DeductionInformation)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Me
    End Sub
    
    ''' <summary>
    ''' Called by the EntitySet when a child is removed; after the changing event it sets the
    ''' child's reference to Nothing.
    ''' </summary>
    Private Sub detach_PR_DeductionInformation(ByVal entity As PR_DeductionInformation)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Nothing
    End Sub
    
    ''' <summary>
    ''' Each attach and detach pair below follows the same two steps for its own child type: raise
    ''' this object's changing event, then set or clear the child's reference.
    ''' </summary>
    Private Sub attach_PR_EmployeeMiscDefault(ByVal entity As PR_EmployeeMiscDefault)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Me
    End Sub
    
    Private Sub detach_PR_EmployeeMiscDefault(ByVal entity As PR_EmployeeMiscDefault)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Nothing
    End Sub
    
    ''' <summary>
    ''' Pay default children are linked back through the same PR_Descriptions property.
    ''' </summary>
    Private Sub attach_PR_EmployeePayDefault(ByVal entity As PR_EmployeePayDefault)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Me
    End Sub
    
    Private Sub detach_PR_EmployeePayDefault(ByVal entity As PR_EmployeePayDefault)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Nothing
    End Sub
    
    ''' <summary>
    ''' Pre-tax default children use the same back-reference.
    ''' </summary>
    Private Sub attach_PR_EmployeePreTaxDefault(ByVal entity As PR_EmployeePreTaxDefault)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Me
    End Sub
    
    Private Sub detach_PR_EmployeePreTaxDefault(ByVal entity As PR_EmployeePreTaxDefault)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Nothing
    End Sub
    
    ''' <summary>
    ''' Misc deduction children follow the same attach step.
    ''' </summary>
    Private Sub attach_PR_MiscDeduction(ByVal entity As PR_MiscDeduction)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Me
    End Sub
    
    Private Sub detach_PR_MiscDeduction(ByVal entity As PR_MiscDeduction)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Nothing
    End Sub
    
    ''' <summary>
    ''' Pay information children follow the same attach step.
    ''' </summary>
    Private Sub attach_PR_PayInformation(ByVal entity As PR_PayInformation)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Me
    End Sub
    
    Private Sub detach_PR_PayInformation(ByVal entity As PR_PayInformation)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Nothing
    End Sub
    
    ''' <summary>
    ''' Pay type children follow the same attach step.
    ''' </summary>
    Private Sub attach_PR_PayType(ByVal entity As PR_PayType)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Me
    End Sub
    
    Private Sub detach_PR_PayType(ByVal entity As PR_PayType)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Nothing
    End Sub
    
    ''' <summary>
    ''' Pre-tax deduction children follow the same attach step.
    ''' </summary>
    Private Sub attach_PR_PreTaxDeduction(ByVal entity As PR_PreTaxDeduction)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Me
    End Sub
    
    Private Sub detach_PR_PreTaxDeduction(ByVal entity As PR_PreTaxDeduction)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Nothing
    End Sub
    
    ''' <summary>
    ''' Tax information children follow the same attach step.
    ''' </summary>
    Private Sub attach_PR_TaxInformation(ByVal entity As PR_TaxInformation)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Me
    End Sub
    
    Private Sub detach_PR_TaxInformation(ByVal entity As PR_TaxInformation)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Nothing
    End Sub
    
    ''' <summary>
    ''' Linked through the TypeID association, but the child's back-reference is still its
    ''' PR_Descriptions property.
    ''' </summary>
    Private Sub attach_PR_ResAccountInfo(ByVal entity As PR_ResAccountInfo)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Me
    End Sub
    
    Private Sub detach_PR_ResAccountInfo(ByVal entity As PR_ResAccountInfo)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Nothing
    End Sub
    
    ''' <summary>
    ''' State tax children also point back through PR_Descriptions.
    ''' </summary>
    Private Sub attach_PR_StateTaxInfo(ByVal entity As PR_StateTaxInfo)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Me
    End Sub
    
    ''' <summary>
    ''' Clearing the reference leaves the child with no parent object here; its key column is not
    ''' changed in this class.
    ''' </summary>
    Private Sub detach_PR_StateTaxInfo(ByVal entity As PR_StateTaxInfo)
        Me.SendPropertyChanging
        entity.PR_Descriptions = Nothing
    End Sub
End Class
End Namespace
