' Maps one row of a per-employee pay-default table to an object that other code can read, edit and
' track for changes. Each scalar property writes a column field and raises PropertyChanging before
' the write and PropertyChanged after it. The three reference properties keep an employee, a pay
' description and a department in step with the EmpID, PayID and DeptID key fields. Each reference
' setter also updates the collection on the related object. Once a related object has been loaded
' or assigned, its raw key can no longer be changed directly. The key must then be changed through
' the reference property.
Imports System.Data.SqlClient
Imports System.Data.Linq.Mapping
Imports System.Data.Linq
Imports System.ComponentModel

Namespace WindowsApplication_1099
    
    ''' <summary>
    ''' The Table attribute gives no Name, so LINQ to SQL maps this class to a table with the same
    ''' name as the class.
    ''' </summary>
    <Table()> _
    Public Class PR_EmployeePayDefault
        Implements INotifyPropertyChanging, INotifyPropertyChanged
        
        ''' <summary>
        ''' This one shared instance is reused for every PropertyChanging event, so listeners are
        ''' told that something is about to change, not which property, and no new object is
        ''' allocated per change.
        ''' </summary>
        Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
        
        Private _EmpID As System.Nullable(Of Long)
        
        Private _PayMethod As String
        
        Private _PayID As System.Nullable(Of Long)
        
        Private _Rate As System.Nullable(Of Single)
        
        Private _RegHours As System.Nullable(Of Integer)
        
        Private _DeptID As System.Nullable(Of Long)
        
        Private _OTHours As System.Nullable(Of Integer)
        
        Private _DTHours As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' This is the only non-nullable column field, and it is filled by the database as an
        ''' identity value.
        ''' </summary>
        Private _Id As Long
        
        Private _CreateDate As System.Nullable(Of Date)
        
        Private _ChangedDate As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Each EntityRef holds a related row that may be loaded lazily or assigned in code, and
        ''' HasLoadedOrAssignedValue tells the key setters whether that has happened yet.
        ''' </summary>
        Private _Main_Departments As EntityRef(Of Main_Departments)
        
        Private _PR_Descriptions As EntityRef(Of PR_Descriptions)
        
        Private _PR_EmployeeInfo As EntityRef(Of PR_EmployeeInfo)
        
        Public Sub New()
            MyBase.New
            ' The holders must exist before any property runs, because every getter, the key
            ' setters and the reference setters read them without checking for Nothing.
            Me._Main_Departments = New EntityRef(Of Main_Departments)()
            Me._PR_Descriptions = New EntityRef(Of PR_Descriptions)()
            Me._PR_EmployeeInfo = New EntityRef(Of PR_EmployeeInfo)()
        End Sub
        
        <Column(Storage:="_EmpID", DbType:="BigInt")>  _
        Public Property EmpID() As System.Nullable(Of Long)
            Get
                Return Me._EmpID
            End Get
            Set
                ' Nullable.Equals treats two empty values as equal, so assigning Nothing to an
                ' already empty key raises no events and skips the lock check below.
                If (Me._EmpID.Equals(value) = false) Then
                    ' After PR_EmployeeInfo is loaded or assigned, a different raw key would
                    ' disagree with the referenced object, so the change is refused. For example,
                    ' after assigning an employee whose Id is 7, setting EmpID to 9 throws, while
                    ' setting it to 7 does nothing.
                    If Me._PR_EmployeeInfo.HasLoadedOrAssignedValue Then
                        Throw New ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    ' Changing is raised before the field is written, so any listener still sees
                    ' the old value.
                    Me.SendPropertyChanging
                    Me._EmpID = value
                    Me.SendPropertyChanged("EmpID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The column holds one character, but the setter itself does not check the length of the
        ''' assigned string.
        ''' </summary>
        <Column(Storage:="_PayMethod", DbType:="NVarChar(1)")>  _
        Public Property PayMethod() As String
            Get
                Return Me._PayMethod
            End Get
            Set
                ' The shared String.Equals accepts Nothing on either side, so going from Nothing
                ' to Nothing raises no events.
                If (String.Equals(Me._PayMethod, value) = false) Then
                    Me.SendPropertyChanging
                    Me._PayMethod = value
                    Me.SendPropertyChanged("PayMethod")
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
                    ' This is the same lock as on EmpID: once a PR_Descriptions object is present,
                    ' PayID can only change by assigning a different PR_Descriptions.
                    If Me._PR_Descriptions.HasLoadedOrAssignedValue Then
                        Throw New ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging
                    Me._PayID = value
                    Me.SendPropertyChanged("PayID")
                End If
            End Set
        End Property
        
        <Column(Storage:="_Rate", DbType:="Real")>  _
        Public Property Rate() As System.Nullable(Of Single)
            Get
                Return Me._Rate
            End Get
            Set
                If ((Me._Rate.Equals(value) = false)) Then
                    Me.SendPropertyChanging
                    Me._Rate = value
                    Me.SendPropertyChanged("Rate")
                End If
            End Set
        End Property
        
        <Column(Storage:="_RegHours", DbType:="Int")>  _
        Public Property RegHours() As System.Nullable(Of Integer)
            Get
                Return Me._RegHours
            End Get
            Set
                If ((Me._RegHours.Equals(value) = false)) Then
                    Me.SendPropertyChanging
                    Me._RegHours = value
                    Me.SendPropertyChanged("RegHours")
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
                    ' This is the same lock as on EmpID: once a department object is present,
                    ' DeptID follows Main_Departments and cannot be set on its own.
                    If Me._Main_Departments.HasLoadedOrAssignedValue Then
                        Throw New ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging
                    Me._DeptID = value
                    Me.SendPropertyChanged("DeptID")
                End If
            End Set
        End Property
        
        <Column(Storage:="_OTHours", DbType:="Int")>  _
        Public Property OTHours() As System.Nullable(Of Integer)
            Get
                Return Me._OTHours
            End Get
            Set
                If ((Me._OTHours.Equals(value) = false)) Then
                    Me.SendPropertyChanging
                    Me._OTHours = value
                    Me.SendPropertyChanged("OTHours")
                End If
            End Set
        End Property
        
        <Column(Storage:="_DTHours", DbType:="Int")>  _
        Public Property DTHours() As System.Nullable(Of Integer)
            Get
                Return Me._DTHours
            End Get
            Set
                If ((Me._DTHours.Equals(value) = false)) Then
                    Me.SendPropertyChanging
                    Me._DTHours = value
                    Me.SendPropertyChanged("DTHours")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' With AutoSync.OnInsert the value the database generates is read back after an insert, so
        ''' a new object keeps the Long default of 0 until it has been inserted.
        ''' </summary>
        <Column(Name:="id", Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
        Public Property Id() As Long
            Get
                Return Me._Id
            End Get
            Set
                If ((Me._Id = value) = false) Then
                    Me.SendPropertyChanging
                    Me._Id = value
                    Me.SendPropertyChanged("Id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Neither date setter fills itself in, so CreateDate and ChangedDate hold whatever the
        ''' caller or the database supplies.
        ''' </summary>
        <Column(Storage:="_CreateDate", DbType:="DateTime")>  _
        Public Property CreateDate() As System.Nullable(Of Date)
            Get
                Return Me._CreateDate
            End Get
            Set
                If ((Me._CreateDate.Equals(value) = false)) Then
                    Me.SendPropertyChanging
                    Me._CreateDate = value
                    Me.SendPropertyChanged("CreateDate")
                End If
            End Set
        End Property
        
        <Column(Storage:="_ChangedDate", DbType:="DateTime")>  _
        Public Property ChangedDate() As System.Nullable(Of Date)
            Get
                Return Me._ChangedDate
            End Get
            Set
                If ((Me._ChangedDate.Equals(value) = false)) Then
                    Me.SendPropertyChanging
                    Me._ChangedDate = value
                    Me.SendPropertyChanged("ChangedDate")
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
                ' The second condition lets the first assignment go through even when it equals
                ' the current value, such as Nothing, so the reference is marked as assigned and
                ' DeptID becomes locked.
                If ((Object.Equals(previousValue, value) = false)  _
                            OrElse (Me._Main_Departments.HasLoadedOrAssignedValue = false)) Then
                    Me.SendPropertyChanging
                    If ((previousValue Is Nothing)  _
                                = false) Then
                        ' The reference is cleared before this row is removed from the old
                        ' department's collection, so that by the time the collection changes,
                        ' this row no longer points at that department.
                        Me._Main_Departments.Entity = Nothing
                        previousValue.PR_EmployeePayDefault.Remove(Me)
                    End If
                    ' Each DeptID write below goes to the field, not the property, because the
                    ' property would now throw: the reference has just been assigned.
                    Me._Main_Departments.Entity = value
                    If ((value Is Nothing)  _
                                = false) Then
                        value.PR_EmployeePayDefault.Add(Me)
                        ' The key is copied from the new department, so assigning a department
                        ' whose Id is 3 leaves DeptID at 3. Only Main_Departments is announced
                        ' afterwards, not DeptID.
                        Me._DeptID = value.Id
                        Me._DeptID = value.Id
                        Me._DeptID = value.Id
                        Me._DeptID = value.Id
                        Me._DeptID = value.Id
                    Else
                        ' Removing the department also empties the key, so the row stores a null
                        ' DeptID.
                        Me._DeptID = New Nullable(Of Long)()
                        Me._DeptID = New Nullable(Of Long)()
                        Me._DeptID = New Nullable(Of Long)()
                        Me._DeptID = New Nullable(Of Long)()
                        Me._DeptID = New Nullable(Of Long)()
                    End If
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
                ' This follows the same pattern as Main_Departments: detach from the old
                ' description's collection, attach to the new one, and copy its Id into PayID
                ' through the field.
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
                        ' Adding this row to the new description's collection keeps both sides of
                        ' the link in step. The field writes that follow set PayID to the new
                        ' object's Id.
                        value.PR_EmployeePayDefault.Add(Me)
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
                        ' Assigning Nothing leaves PayID empty, which means a null column value.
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
                ' This follows the same pattern for the employee link: the old PR_EmployeeInfo
                ' drops this row from its collection, the new one adds it, and EmpID takes the new
                ' object's Id.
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
                        Me._EmpID = value.Id
                        Me._EmpID = value.Id
                        Me._EmpID = value.Id
                        Me._EmpID = value.Id
                    Else
                        ' With no employee assigned, EmpID becomes an empty Nullable rather than
                        ' 0.
                        Me._EmpID = New Nullable(Of Long)()
                        Me._EmpID = New Nullable(Of Long)()
                        Me._EmpID = New Nullable(Of Long)()
                        Me._EmpID = New Nullable(Of Long)()
                    End If
                    Me.SendPropertyChanged("PR_EmployeeInfo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Every scalar setter and reference setter raises this event with an empty property name,
        ''' just before it changes anything.
        ''' </summary>
        Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
        
        ''' <summary>
        ''' This event carries the public property name. A reference setter reports only its
        ''' reference property, even though it also changes the matching key field.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This is Overridable, so a derived class can add behaviour when a change starts. It is
        ''' always called before the field is written.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanging()
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End Sub
        
        ''' <summary>
        ''' A new args object is created on each call, because each call carries the name of the
        ''' property that changed.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
