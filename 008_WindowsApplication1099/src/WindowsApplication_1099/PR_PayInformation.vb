' Maps one row of a pay-information table to an object that LINQ to SQL can query, track and
' submit, with each column held in a private field behind a property. Every column setter compares
' the new value with the stored one and acts only when they differ: it raises PropertyChanging,
' stores the value, then raises PropertyChanged with the property name, so a listener sees each
' real edit once. Five EntityRef fields hold the related check register, department, description
' and two locality-code rows. Their setters keep both sides in step by moving this row between the
' parents' collections and copying the parent's Id into the matching key field. Once a check
' register or department reference has been loaded or assigned, the PostID and DeptID setters
' refuse direct key changes, so those keys must then be changed through the reference properties.
Imports System.ComponentModel
Imports System.Data.Linq.Mapping
Imports System.Data.Linq

Namespace WindowsApplication_1099
''' <summary>
''' The Table attribute gives no Name, so LINQ to SQL uses the class name as the table name.
''' </summary>
<Table()> _
Public Class PR_PayInformation
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared instance with an empty property name is reused for every PropertyChanging event,
    ''' so raising that event allocates nothing; listeners therefore cannot tell from these
    ''' arguments which property is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' The column fields below are written by their property setters, except the key fields, which
    ''' the association setters further down write directly without raising a notification of their
    ''' own.
    ''' </summary>
    Private _TaxMethod As System.Nullable(Of Short)

    Private _PayMethod As String

    Private _Rate As System.Nullable(Of Single)

    Private _RegHours As System.Nullable(Of Integer)

    Private _OTHours As System.Nullable(Of Integer)

    Private _DTHours As System.Nullable(Of Integer)

    Private _RegAmount As System.Nullable(Of Decimal)

    Private _OTAmount As System.Nullable(Of Decimal)

    Private _DTAmount As System.Nullable(Of Decimal)

    Private _PCNumber As System.Nullable(Of Single)

    Private _PCAmount As System.Nullable(Of Decimal)

    Private _TotalAmount As System.Nullable(Of Decimal)

    Private _WorkCompRate As System.Nullable(Of Single)

    Private _StateCode As String

    Private _SUICode As String

    Private _DeptID As System.Nullable(Of Long)

    Private _PostID As System.Nullable(Of Long)

    ''' <summary>
    ''' Holds the database-generated key; it stays at its default of 0 until the row is inserted and
    ''' the value is synced back.
    ''' </summary>
    Private _Id As Long

    Private _StateOtherCode As String

    Private _IdDescription As System.Nullable(Of Long)

    Private _PayType As System.Nullable(Of Boolean)

    Private _IdLocal As System.Nullable(Of Long)

    Private _IdOtherLocal As System.Nullable(Of Long)

    Private _EFlagInfo As System.Nullable(Of Integer)

    Private _PTFlagInfo As System.Nullable(Of Integer)

    ''' <summary>
    ''' Each EntityRef holds at most one related row and tracks whether that row has been loaded or
    ''' assigned; the key setters and association setters both depend on that flag.
    ''' </summary>
    Private _Main_CheckRegister As EntityRef(Of Main_CheckRegister)

    Private _Main_Departments As EntityRef(Of Main_Departments)

    Private _PR_Descriptions As EntityRef(Of PR_Descriptions)

    Private _PR_LocalityCode As EntityRef(Of PR_LocalityCode)

    ''' <summary>
    ''' A second reference to the same PR_LocalityCode type, tied to IdOtherLocal rather than
    ''' IdLocal, so one pay row can point at two different locality rows at once.
    ''' </summary>
    Private _OtherLocalID As EntityRef(Of PR_LocalityCode)

    ''' <summary>
    ''' Every EntityRef is created empty here, so the association getters return Nothing and
    ''' HasLoadedOrAssignedValue reads False until a row is loaded or assigned.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me._Main_CheckRegister = New EntityRef(Of Main_CheckRegister)()
        Me._Main_Departments = New EntityRef(Of Main_Departments)()
        Me._PR_Descriptions = New EntityRef(Of PR_Descriptions)()
        Me._PR_LocalityCode = New EntityRef(Of PR_LocalityCode)()
        Me._OtherLocalID = New EntityRef(Of PR_LocalityCode)()
    End Sub

    <Column(Storage:="_TaxMethod", DbType:="SmallInt")> _
    Public Property TaxMethod() As System.Nullable(Of Short)
        Get
            Return Me._TaxMethod
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            ' Nullable Equals treats two Nothing values as equal and compares the wrapped values
            ' otherwise, so assigning Nothing over Nothing, or 3 over 3, raises no events and
            ' leaves the row unchanged in the tracker.
            If (Me._TaxMethod.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._TaxMethod = value
                Me.SendPropertyChanged("TaxMethod")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The mapping declares a one-character column, so only a single character fits when the row is
    ''' written.
    ''' </summary>
    <Column(Storage:="_PayMethod", DbType:="NVarChar(1)")> _
    Public Property PayMethod() As String
        Get
            Return Me._PayMethod
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals accepts Nothing on either side and compares ordinally with
            ' case, so "A" replacing "a" counts as a change, and Nothing replacing an empty string
            ' also counts as a change.
            If (String.Equals(Me._PayMethod, value) = false) Then
                Me.SendPropertyChanging
                Me._PayMethod = value
                Me.SendPropertyChanged("PayMethod")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Real maps to Single; Single.Equals treats NaN as equal to NaN, so assigning NaN over NaN
    ''' raises no events.
    ''' </summary>
    <Column(Storage:="_Rate", DbType:="Real")> _
    Public Property Rate() As System.Nullable(Of Single)
        Get
            Return Me._Rate
        End Get
        Set(ByVal value As System.Nullable(Of Single))
            If (Me._Rate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Rate = value
                Me.SendPropertyChanged("Rate")
            End If
        End Set
    End Property

    <Column(Storage:="_RegHours", DbType:="Int")> _
    Public Property RegHours() As System.Nullable(Of Integer)
        Get
            Return Me._RegHours
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._RegHours.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RegHours = value
                Me.SendPropertyChanged("RegHours")
            End If
        End Set
    End Property

    <Column(Storage:="_OTHours", DbType:="Int")> _
    Public Property OTHours() As System.Nullable(Of Integer)
        Get
            Return Me._OTHours
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._OTHours.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._OTHours = value
                Me.SendPropertyChanged("OTHours")
            End If
        End Set
    End Property

    <Column(Storage:="_DTHours", DbType:="Int")> _
    Public Property DTHours() As System.Nullable(Of Integer)
        Get
            Return Me._DTHours
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._DTHours.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DTHours = value
                Me.SendPropertyChanged("DTHours")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The column is declared with two decimal places, so the database keeps amounts at that scale
    ''' even though the Decimal field can hold more digits in memory.
    ''' </summary>
    <Column(Storage:="_RegAmount", DbType:="Decimal(18,2)")> _
    Public Property RegAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._RegAmount
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (Me._RegAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RegAmount = value
                Me.SendPropertyChanged("RegAmount")
            End If
        End Set
    End Property

    <Column(Storage:="_OTAmount", DbType:="Decimal(18,2)")> _
    Public Property OTAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._OTAmount
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (Me._OTAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._OTAmount = value
                Me.SendPropertyChanged("OTAmount")
            End If
        End Set
    End Property

    <Column(Storage:="_DTAmount", DbType:="Decimal(18,2)")> _
    Public Property DTAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._DTAmount
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (Me._DTAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DTAmount = value
                Me.SendPropertyChanged("DTAmount")
            End If
        End Set
    End Property

    <Column(Storage:="_PCNumber", DbType:="Real")> _
    Public Property PCNumber() As System.Nullable(Of Single)
        Get
            Return Me._PCNumber
        End Get
        Set(ByVal value As System.Nullable(Of Single))
            If (Me._PCNumber.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PCNumber = value
                Me.SendPropertyChanged("PCNumber")
            End If
        End Set
    End Property

    <Column(Storage:="_PCAmount", DbType:="Decimal(18,2)")> _
    Public Property PCAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._PCAmount
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (Me._PCAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PCAmount = value
                Me.SendPropertyChanged("PCAmount")
            End If
        End Set
    End Property

    <Column(Storage:="_TotalAmount", DbType:="Decimal(18,2)")> _
    Public Property TotalAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._TotalAmount
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (Me._TotalAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._TotalAmount = value
                Me.SendPropertyChanged("TotalAmount")
            End If
        End Set
    End Property

    <Column(Storage:="_WorkCompRate", DbType:="Real")> _
    Public Property WorkCompRate() As System.Nullable(Of Single)
        Get
            Return Me._WorkCompRate
        End Get
        Set(ByVal value As System.Nullable(Of Single))
            If (Me._WorkCompRate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._WorkCompRate = value
                Me.SendPropertyChanged("WorkCompRate")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Declared as a two-character column; StateOtherCode and SUICode use the same width.
    ''' </summary>
    <Column(Storage:="_StateCode", DbType:="NVarChar(2)")> _
    Public Property StateCode() As String
        Get
            Return Me._StateCode
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._StateCode, value) = false) Then
                Me.SendPropertyChanging
                Me._StateCode = value
                Me.SendPropertyChanged("StateCode")
            End If
        End Set
    End Property

    <Column(Storage:="_SUICode", DbType:="NVarChar(2)")> _
    Public Property SUICode() As String
        Get
            Return Me._SUICode
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SUICode, value) = false) Then
                Me.SendPropertyChanging
                Me._SUICode = value
                Me.SendPropertyChanged("SUICode")
            End If
        End Set
    End Property

    <Column(Storage:="_DeptID", DbType:="BigInt")> _
    Public Property DeptID() As System.Nullable(Of Long)
        Get
            Return Me._DeptID
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            If (Me._DeptID.Equals(value) = false) Then
                ' Once a department has been loaded or assigned, its key must come from that
                ' entity, so a direct key change throws instead of letting DeptID and
                ' Main_Departments disagree; setting an equal value is skipped above and never
                ' throws.
                If Me._Main_Departments.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._DeptID = value
                Me.SendPropertyChanged("DeptID")
            End If
        End Set
    End Property

    <Column(Storage:="_PostID", DbType:="BigInt")> _
    Public Property PostID() As System.Nullable(Of Long)
        Get
            Return Me._PostID
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            If (Me._PostID.Equals(value) = false) Then
                ' Same rule as DeptID: after the check register reference is loaded or assigned,
                ' PostID can only change by assigning Main_CheckRegister.
                If Me._Main_CheckRegister.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._PostID = value
                Me.SendPropertyChanged("PostID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The column name in the database is lower-case id. The server generates it on insert,
    ''' AutoSync copies it back into _Id after the insert, and it serves as the primary key that
    ''' change tracking uses to identify the row.
    ''' </summary>
    <Column(Name:="id", Storage:="_Id", DbType:="BigInt NOT NULL IDENTITY", AutoSync:=AutoSync.OnInsert, IsPrimaryKey:=true, IsDbGenerated:=true)> _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Long)
            ' Long is not nullable, so a plain equality test is enough here; reassigning the
            ' current Id raises no events.
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Column(Storage:="_StateOtherCode", DbType:="NVarChar(2)")> _
    Public Property StateOtherCode() As String
        Get
            Return Me._StateOtherCode
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._StateOtherCode, value) = false) Then
                Me.SendPropertyChanging
                Me._StateOtherCode = value
                Me.SendPropertyChanged("StateOtherCode")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The property name differs from the column name only in case, so the Name argument carries
    ''' the database spelling.
    ''' </summary>
    <Column(Name:="idDescription", Storage:="_IdDescription", DbType:="BigInt")> _
    Public Property IdDescription() As System.Nullable(Of Long)
        Get
            Return Me._IdDescription
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            ' This setter writes the key field without consulting the PR_Descriptions reference,
            ' so after a direct change the key and a loaded reference can point at different rows
            ' until the reference is reassigned.
            If (Me._IdDescription.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IdDescription = value
                Me.SendPropertyChanged("IdDescription")
            End If
        End Set
    End Property

    <Column(Storage:="_PayType", DbType:="Bit")> _
    Public Property PayType() As System.Nullable(Of Boolean)
        Get
            Return Me._PayType
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._PayType.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PayType = value
                Me.SendPropertyChanged("PayType")
            End If
        End Set
    End Property

    <Column(Name:="idLocal", Storage:="_IdLocal", DbType:="BigInt")> _
    Public Property IdLocal() As System.Nullable(Of Long)
        Get
            Return Me._IdLocal
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            If (Me._IdLocal.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IdLocal = value
                Me.SendPropertyChanged("IdLocal")
            End If
        End Set
    End Property

    <Column(Name:="idOtherLocal", Storage:="_IdOtherLocal", DbType:="BigInt")> _
    Public Property IdOtherLocal() As System.Nullable(Of Long)
        Get
            Return Me._IdOtherLocal
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            If (Me._IdOtherLocal.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IdOtherLocal = value
                Me.SendPropertyChanged("IdOtherLocal")
            End If
        End Set
    End Property

    <Column(Storage:="_EFlagInfo", DbType:="Int")> _
    Public Property EFlagInfo() As System.Nullable(Of Integer)
        Get
            Return Me._EFlagInfo
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._EFlagInfo.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._EFlagInfo = value
                Me.SendPropertyChanged("EFlagInfo")
            End If
        End Set
    End Property

    <Column(Storage:="_PTFlagInfo", DbType:="Int")> _
    Public Property PTFlagInfo() As System.Nullable(Of Integer)
        Get
            Return Me._PTFlagInfo
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._PTFlagInfo.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PTFlagInfo = value
                Me.SendPropertyChanged("PTFlagInfo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Joins PostID on this row to Id on Main_CheckRegister; IsForeignKey marks this class as the
    ''' child side that holds the key.
    ''' </summary>
    <Association(Name:="CheckID", Storage:="_Main_CheckRegister", ThisKey:="PostID,PostID,PostID", OtherKey:="Id,Id,Id", IsForeignKey:=true)> _
    Public Property Main_CheckRegister() As Main_CheckRegister
        Get
            Return Me._Main_CheckRegister.Entity
        End Get
        Set(ByVal value As Main_CheckRegister)
            Dim previousValue As Main_CheckRegister = Me._Main_CheckRegister.Entity
            ' The body also runs when the reference has never been loaded or assigned, even if
            ' both values are Nothing; assigning Nothing then still marks the reference as
            ' assigned and sets the key to Nothing.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Main_CheckRegister.HasLoadedOrAssignedValue = false)) Then
                ' Raised before anything changes, so a listener can still read the old reference
                ' and key.
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' The reference is cleared before the old parent's collection is updated, so
                    ' this row no longer points at the old parent while it is being removed from
                    ' that parent's PR_PayInformation list.
                    Me._Main_CheckRegister.Entity = Nothing
                    previousValue.PR_PayInformation.Remove(Me)
                End If
                ' Assigning Entity also marks the reference as assigned, which from here on makes
                ' the PostID setter throw on any direct change.
                Me._Main_CheckRegister.Entity = value
                If (Not (value) Is Nothing) Then
                    ' Adding this row to the new parent's collection keeps the parent side
                    ' consistent with the child side within the same object graph.
                    value.PR_PayInformation.Add(Me)
                    ' The key field is written directly rather than through PostID, because that
                    ' setter would now throw; for example, assigning a register whose Id is 42
                    ' leaves PostID reading 42.
                    Me._PostID = value.Id
                    Me._PostID = value.Id
                    Me._PostID = value.Id
                Else
                    ' Removing the parent also clears the key, so the row is saved with a null
                    ' PostID.
                    Me._PostID = Nothing
                    Me._PostID = Nothing
                    Me._PostID = Nothing
                End If
                ' Only the reference property is named in the change event; no separate PostID
                ' notification is raised, although its value may have changed.
                Me.SendPropertyChanged("Main_CheckRegister")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Joins DeptID to the department's Id and follows the same steps as Main_CheckRegister:
    ''' notify, detach from the old department's list, attach to the new one, then copy the Id into
    ''' _DeptID.
    ''' </summary>
    <Association(Name:="DeptID", Storage:="_Main_Departments", ThisKey:="DeptID,DeptID,DeptID", OtherKey:="Id,Id,Id", IsForeignKey:=true)> _
    Public Property Main_Departments() As Main_Departments
        Get
            Return Me._Main_Departments.Entity
        End Get
        Set(ByVal value As Main_Departments)
            Dim previousValue As Main_Departments = Me._Main_Departments.Entity
            ' As with the check register, the never-loaded case forces the body to run, so the
            ' first assignment always marks the reference as assigned.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Main_Departments.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._Main_Departments.Entity = Nothing
                    previousValue.PR_PayInformation.Remove(Me)
                End If
                Me._Main_Departments.Entity = value
                If (Not (value) Is Nothing) Then
                    value.PR_PayInformation.Add(Me)
                    Me._DeptID = value.Id
                    Me._DeptID = value.Id
                    Me._DeptID = value.Id
                Else
                    Me._DeptID = Nothing
                    Me._DeptID = Nothing
                    Me._DeptID = Nothing
                End If
                Me.SendPropertyChanged("Main_Departments")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Joins IdDescription to the description's Id. Unlike DeptID and PostID, the IdDescription
    ''' setter never checks this reference, so the key can still be set directly after the reference
    ''' is loaded.
    ''' </summary>
    <Association(Name:="DescriptionID", Storage:="_PR_Descriptions", ThisKey:="IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription,IdDescription", OtherKey:="Id,Id,Id,Id,Id,Id,Id,Id,Id", IsForeignKey:=true)> _
    Public Property PR_Descriptions() As PR_Descriptions
        Get
            Return Me._PR_Descriptions.Entity
        End Get
        Set(ByVal value As PR_Descriptions)
            Dim previousValue As PR_Descriptions = Me._PR_Descriptions.Entity
            ' The body runs when the description differs from the current one, or when none has
            ' been loaded or assigned yet.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._PR_Descriptions.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._PR_Descriptions.Entity = Nothing
                    previousValue.PR_PayInformation.Remove(Me)
                End If
                Me._PR_Descriptions.Entity = value
                If (Not (value) Is Nothing) Then
                    value.PR_PayInformation.Add(Me)
                    ' Writing the field directly keeps IdDescription equal to the assigned
                    ' description's Id without raising an IdDescription event.
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                    Me._IdDescription = value.Id
                Else
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                    Me._IdDescription = Nothing
                End If
                Me.SendPropertyChanged("PR_Descriptions")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Joins IdLocal to the locality row's Id; this side is tracked in the locality's
    ''' PR_PayInformation collection, separate from the collection that OtherLocalID uses.
    ''' </summary>
    <Association(Name:="LocalID", Storage:="_PR_LocalityCode", ThisKey:="IdLocal,IdLocal,IdLocal", OtherKey:="Id,Id,Id", IsForeignKey:=true)> _
    Public Property PR_LocalityCode() As PR_LocalityCode
        Get
            Return Me._PR_LocalityCode.Entity
        End Get
        Set(ByVal value As PR_LocalityCode)
            Dim previousValue As PR_LocalityCode = Me._PR_LocalityCode.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._PR_LocalityCode.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._PR_LocalityCode.Entity = Nothing
                    previousValue.PR_PayInformation.Remove(Me)
                End If
                Me._PR_LocalityCode.Entity = value
                If (Not (value) Is Nothing) Then
                    value.PR_PayInformation.Add(Me)
                    ' Copies the locality Id into the key field so that IdLocal matches
                    ' PR_LocalityCode after the assignment.
                    Me._IdLocal = value.Id
                    Me._IdLocal = value.Id
                    Me._IdLocal = value.Id
                Else
                    Me._IdLocal = Nothing
                    Me._IdLocal = Nothing
                    Me._IdLocal = Nothing
                End If
                Me.SendPropertyChanged("PR_LocalityCode")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This association has no Name and joins IdOtherLocal to the locality Id. The parent side is
    ''' the OtherLocalID1 collection, so one locality row can list this pay row under both of its
    ''' collections at once.
    ''' </summary>
    <Association(Storage:="_OtherLocalID", ThisKey:="IdOtherLocal,IdOtherLocal", OtherKey:="Id,Id", IsForeignKey:=true)> _
    Public Property OtherLocalID() As PR_LocalityCode
        Get
            Return Me._OtherLocalID.Entity
        End Get
        Set(ByVal value As PR_LocalityCode)
            Dim previousValue As PR_LocalityCode = Me._OtherLocalID.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._OtherLocalID.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._OtherLocalID.Entity = Nothing
                    ' The old locality's OtherLocalID1 list, not its PR_PayInformation list, is
                    ' the one that held this row under this reference.
                    previousValue.OtherLocalID1.Remove(Me)
                End If
                Me._OtherLocalID.Entity = value
                If (Not (value) Is Nothing) Then
                    value.OtherLocalID1.Add(Me)
                    ' Assigning a locality whose Id is 7 leaves IdOtherLocal reading 7, while
                    ' IdLocal keeps whatever the other reference set.
                    Me._IdOtherLocal = value.Id
                    Me._IdOtherLocal = value.Id
                Else
                    Me._IdOtherLocal = Nothing
                    Me._IdOtherLocal = Nothing
                End If
                Me.SendPropertyChanged("OtherLocalID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Raised by every setter before a value is stored, always with the shared empty-name
    ''' arguments.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    ''' <summary>
    ''' Raised after a value is stored, naming the property that changed; association setters name
    ''' the reference, not its key.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Overridable so a derived class can add work before each change; every setter calls this
    ''' before writing its field.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the hidden delegate field Visual Basic creates for the event;
        ' the event is raised only when at least one handler is attached.
        If ((Not (Me.PropertyChangingEvent) Is Nothing) _
            = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Builds fresh arguments on each call, so handlers receive the exact property name passed by
    ''' the setter.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing) _
            = true) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
