' Maps one row of a LINQ to SQL table to an object whose properties each wrap a private field, so
' a DataContext can read, track and write the row. Each scalar setter compares the new value with
' the stored one. Only on a real change does it raise PropertyChanging, write the field, then
' raise PropertyChanged; the change tracker and any bound controls listen for these events. Two
' nullable key columns are paired with EntityRef associations, and four EntitySet associations
' hold child rows, with setters and attach/detach callbacks keeping both directions of each link
' in step. A key column cannot be set directly once its related object has been loaded or
' assigned.
Imports eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv

Namespace WindowsApplication_1099
<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class Main_CheckRegister
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Shared by every instance and every property, so PropertyChanging never allocates per change.
    ''' Because its property name is empty, a PropertyChanging listener cannot tell which property
    ''' is about to change, only that the object is.
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _Id As Long
    
    Private _MemoCheck As String
    
    Private _CheckType As System.Nullable(Of Short)
    
    Private _CheckDate As System.Nullable(Of Date)
    
    Private _CheckTotalAmount As System.Nullable(Of Decimal)
    
    ''' <summary>
    ''' Key column for the checking account; the Main_CheckingAccounts setter keeps it equal to the
    ''' related entity's Id, or Nothing when the link is cleared.
    ''' </summary>
    Private _IdCheckingAccount As System.Nullable(Of Long)
    
    Private _OldAccountCode As String
    
    Private _PrEntryMethod As System.Nullable(Of Short)
    
    Private _PrBeginPeriodDate As System.Nullable(Of Date)
    
    Private _PrEndPeriodDate As System.Nullable(Of Date)
    
    Private _PrWeeksWorked As System.Nullable(Of Single)
    
    Private _PrDirectDeposit As System.Nullable(Of Boolean)
    
    Private _CheckVoid As System.Nullable(Of Boolean)
    
    Private _CreateDate As System.Nullable(Of Date)
    
    Private _ChangedDate As System.Nullable(Of Date)
    
    Private _CheckNumber As String
    
    ''' <summary>
    ''' Key column for the employee; the PR_EmployeeInfo setter writes it straight from the related
    ''' entity's Id.
    ''' </summary>
    Private _IdEmployee As System.Nullable(Of Long)
    
    Private _UserID As System.Nullable(Of Short)
    
    Private _PostID As System.Nullable(Of Long)
    
    Private _GLPosted As System.Nullable(Of Boolean)
    
    Private _PR_DeductionInformation As System.Data.Linq.EntitySet(Of PR_DeductionInformation)
    
    Private _PR_PayInformation As System.Data.Linq.EntitySet(Of PR_PayInformation)
    
    Private _PR_TaxInformation As System.Data.Linq.EntitySet(Of PR_TaxInformation)
    
    ''' <summary>
    ''' While this reference has no loaded or assigned value, IdCheckingAccount can be set freely;
    ''' once it has one, changing that key throws.
    ''' </summary>
    Private _Main_CheckingAccounts As System.Data.Linq.EntityRef(Of Main_CheckingAccounts)
    
    Private _PR_EmployeeInfo As System.Data.Linq.EntityRef(Of PR_EmployeeInfo)
    
    Private _GL_Ledger As System.Data.Linq.EntitySet(Of GL_Ledger)
    
    Public Sub New()
        ' Each EntitySet receives attach and detach callbacks, which it calls when an entity is
        ' added or removed; that is how each child's back reference is pointed at this row or
        ' cleared.
        Me._PR_DeductionInformation = New System.Data.Linq.EntitySet(Of PR_DeductionInformation)(AddressOf Me.attach_PR_DeductionInformation, AddressOf Me.detach_PR_DeductionInformation)
        Me._PR_PayInformation = New System.Data.Linq.EntitySet(Of PR_PayInformation)(AddressOf Me.attach_PR_PayInformation, AddressOf Me.detach_PR_PayInformation)
        Me._PR_TaxInformation = New System.Data.Linq.EntitySet(Of PR_TaxInformation)(AddressOf Me.attach_PR_TaxInformation, AddressOf Me.detach_PR_TaxInformation)
        ' EntityRefs start empty, with no loaded or assigned value, which is the state the key
        ' setters check before accepting a new key.
        Me._Main_CheckingAccounts = New System.Data.Linq.EntityRef(Of Main_CheckingAccounts)()
        Me._PR_EmployeeInfo = New System.Data.Linq.EntityRef(Of PR_EmployeeInfo)()
        Me._GL_Ledger = New System.Data.Linq.EntitySet(Of GL_Ledger)(AddressOf Me.attach_GL_Ledger, AddressOf Me.detach_GL_Ledger)
    End Sub
    
    ''' <summary>
    ''' The database fills Id from an identity column, and AutoSync.OnInsert copies the generated
    ''' value back after insert. A new object therefore keeps Id = 0, the Long default, until its
    ''' insert is submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return Me._Id
        End Get
        Set
            ' Long is not nullable, so a plain = comparison is enough; assigning the same number
            ' again raises no events.
            If ((Me._Id = value)  _
                        = false) Then
                ' PropertyChanging must fire before the field is written so a listener such as the
                ' change tracker can capture the original values first.
                Me.SendPropertyChanging
                Me._Id = value
                ' The string eHJNYN113 returns for this number is what PropertyChanged listeners
                ' receive as the property name.
                Me.SendPropertyChanged(eHJNYN113(71874))
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MemoCheck", DbType:="NVarChar(250)")>  _
    Public Property MemoCheck() As String
        Get
            Return Me._MemoCheck
        End Get
        Set
            ' The shared String.Equals treats two Nothing values as equal but Nothing and "" as
            ' different. Changing Nothing to "" therefore raises both events and marks the row
            ' changed. Nothing here checks the length against NVarChar(250).
            If (String.Equals(Me._MemoCheck, value) = false) Then
                Me.SendPropertyChanging
                Me._MemoCheck = value
                Me.SendPropertyChanged(eHJNYN113(71882))
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckType", DbType:="SmallInt")>  _
    Public Property CheckType() As System.Nullable(Of Short)
        Get
            Return Me._CheckType
        End Get
        Set
            ' Nullable Equals: Nothing equals Nothing, Nothing never equals a value, and two
            ' values compare by value. Setting 3 over 3 does nothing, while setting 0 over Nothing
            ' counts as a change.
            If (Me._CheckType.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CheckType = value
                Me.SendPropertyChanged(eHJNYN113(71904))
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckDate", DbType:="DateTime")>  _
    Public Property CheckDate() As System.Nullable(Of Date)
        Get
            Return Me._CheckDate
        End Get
        Set
            If (Me._CheckDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CheckDate = value
                Me.SendPropertyChanged(eHJNYN113(71926))
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckTotalAmount", DbType:="Decimal(18,2)")>  _
    Public Property CheckTotalAmount() As System.Nullable(Of Decimal)
        Get
            Return Me._CheckTotalAmount
        End Get
        Set
            ' Decimal equality ignores scale, so setting 10.00 over 10 raises nothing. The setter
            ' keeps whatever scale it is given; 12.345 stays 12.345 in memory even though the
            ' column is Decimal(18,2).
            If (Me._CheckTotalAmount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CheckTotalAmount = value
                Me.SendPropertyChanged(eHJNYN113(71948))
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idCheckingAccount", Storage:="_IdCheckingAccount", DbType:="BigInt")>  _
    Public Property IdCheckingAccount() As System.Nullable(Of Long)
        Get
            Return Me._IdCheckingAccount
        End Get
        Set
            ' The check runs only when the key actually differs, so re-assigning the current key
            ' never throws.
            If (Me._IdCheckingAccount.Equals(value) = false) Then
                ' Once the Main_CheckingAccounts reference is loaded or assigned, a raw key change
                ' would leave key and object disagreeing, so LINQ to SQL's
                ' ForeignKeyReferenceAlreadyHasValueException is thrown. Change the association
                ' property instead.
                If Me._Main_CheckingAccounts.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._IdCheckingAccount = value
                Me.SendPropertyChanged(eHJNYN113(71984))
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
                Me.SendPropertyChanged(eHJNYN113(72022))
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PrEntryMethod", DbType:="SmallInt")>  _
    Public Property PrEntryMethod() As System.Nullable(Of Short)
        Get
            Return Me._PrEntryMethod
        End Get
        Set
            If (Me._PrEntryMethod.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PrEntryMethod = value
                Me.SendPropertyChanged(eHJNYN113(72054))
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PrBeginPeriodDate", DbType:="DateTime")>  _
    Public Property PrBeginPeriodDate() As System.Nullable(Of Date)
        Get
            Return Me._PrBeginPeriodDate
        End Get
        Set
            If (Me._PrBeginPeriodDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PrBeginPeriodDate = value
                Me.SendPropertyChanged(eHJNYN113(72084))
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PrEndPeriodDate", DbType:="DateTime")>  _
    Public Property PrEndPeriodDate() As System.Nullable(Of Date)
        Get
            Return Me._PrEndPeriodDate
        End Get
        Set
            If (Me._PrEndPeriodDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PrEndPeriodDate = value
                Me.SendPropertyChanged(eHJNYN113(72122))
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PrWeeksWorked", DbType:="Real")>  _
    Public Property PrWeeksWorked() As System.Nullable(Of Single)
        Get
            Return Me._PrWeeksWorked
        End Get
        Set
            ' Real maps to Single, and the comparison is exact: 2.5 over 2.5 is no change, but any
            ' difference in the stored bits is one.
            If (Me._PrWeeksWorked.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PrWeeksWorked = value
                Me.SendPropertyChanged(eHJNYN113(72156))
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PrDirectDeposit", DbType:="Bit")>  _
    Public Property PrDirectDeposit() As System.Nullable(Of Boolean)
        Get
            Return Me._PrDirectDeposit
        End Get
        Set
            ' Three states exist here: Nothing, True and False. Setting False over Nothing counts
            ' as a change and raises both events.
            If (Me._PrDirectDeposit.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PrDirectDeposit = value
                Me.SendPropertyChanged(eHJNYN113(72186))
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CheckVoid", DbType:="Bit")>  _
    Public Property CheckVoid() As System.Nullable(Of Boolean)
        Get
            Return Me._CheckVoid
        End Get
        Set
            If (Me._CheckVoid.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CheckVoid = value
                Me.SendPropertyChanged(eHJNYN113(72220))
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
                Me.SendPropertyChanged(eHJNYN113(72242))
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
                Me.SendPropertyChanged(eHJNYN113(72266))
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
                Me.SendPropertyChanged(eHJNYN113(72292))
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idEmployee", Storage:="_IdEmployee", DbType:="BigInt")>  _
    Public Property IdEmployee() As System.Nullable(Of Long)
        Get
            Return Me._IdEmployee
        End Get
        Set
            If (Me._IdEmployee.Equals(value) = false) Then
                ' Same rule as IdCheckingAccount: once the employee reference is loaded or
                ' assigned, set the PR_EmployeeInfo property rather than this key.
                If Me._PR_EmployeeInfo.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._IdEmployee = value
                Me.SendPropertyChanged(eHJNYN113(72318))
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="SmallInt")>  _
    Public Property UserID() As System.Nullable(Of Short)
        Get
            Return Me._UserID
        End Get
        Set
            If (Me._UserID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged(eHJNYN113(72342))
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostID", DbType:="BigInt")>  _
    Public Property PostID() As System.Nullable(Of Long)
        Get
            Return Me._PostID
        End Get
        Set
            If (Me._PostID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PostID = value
                Me.SendPropertyChanged(eHJNYN113(72358))
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GLPosted", DbType:="Bit")>  _
    Public Property GLPosted() As System.Nullable(Of Boolean)
        Get
            Return Me._GLPosted
        End Get
        Set
            If (Me._GLPosted.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._GLPosted = value
                Me.SendPropertyChanged(eHJNYN113(72374))
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Child rows link back through their PostID column to this row's Id; the set loads and tracks
    ''' them through the DataContext.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CheckID", Storage:="_PR_DeductionInformation", ThisKey:="Id,Id,Id", OtherKey:="PostID,PostID,PostID", DeleteRule:="NO ACTION")>  _
    Public Property PR_DeductionInformation() As System.Data.Linq.EntitySet(Of PR_DeductionInformation)
        Get
            Return Me._PR_DeductionInformation
        End Get
        Set
            ' Assign replaces the set's contents. Entities taken out and put in pass through the
            ' detach and attach callbacks, so their back references follow.
            Me._PR_DeductionInformation.Assign(Value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CheckID", Storage:="_PR_PayInformation", ThisKey:="Id,Id,Id", OtherKey:="PostID,PostID,PostID", DeleteRule:="NO ACTION")>  _
    Public Property PR_PayInformation() As System.Data.Linq.EntitySet(Of PR_PayInformation)
        Get
            Return Me._PR_PayInformation
        End Get
        Set
            Me._PR_PayInformation.Assign(Value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CheckID", Storage:="_PR_TaxInformation", ThisKey:="Id,Id,Id", OtherKey:="PostID,PostID,PostID", DeleteRule:="NO ACTION")>  _
    Public Property PR_TaxInformation() As System.Data.Linq.EntitySet(Of PR_TaxInformation)
        Get
            Return Me._PR_TaxInformation
        End Get
        Set
            Me._PR_TaxInformation.Assign(Value)
        End Set
    End Property
    
    ''' <summary>
    ''' IsForeignKey marks this row as the dependent side: IdCheckingAccount holds the key, and Id
    ''' on the checking account is what it points to.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CheckingAccountId", Storage:="_Main_CheckingAccounts", ThisKey:="IdCheckingAccount", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property Main_CheckingAccounts() As Main_CheckingAccounts
        Get
            Return Me._Main_CheckingAccounts.Entity
        End Get
        Set
            Dim previousValue As Main_CheckingAccounts = Me._Main_CheckingAccounts.Entity
            ' The setter proceeds when the entity differs or when the reference has never been
            ' loaded or assigned. Assigning Nothing to an untouched reference therefore still
            ' marks it assigned and clears the key.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Main_CheckingAccounts.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    ' The own reference is cleared before Remove runs. Any call back into this
                    ' setter with Nothing during Remove then finds an equal value on an assigned
                    ' reference and returns, instead of looping.
                    Me._Main_CheckingAccounts.Entity = Nothing
                    previousValue.Main_CheckRegister.Remove(Me)
                End If
                Me._Main_CheckingAccounts.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    ' Adding this row to the new account's collection keeps the reverse side
                    ' consistent with the reference just set.
                    value.Main_CheckRegister.Add(Me)
                    ' The field is written directly because the IdCheckingAccount setter would now
                    ' throw, its reference being assigned. Assigning an account whose Id is 7
                    ' leaves the key at 7; assigning Nothing clears it.
                    Me._IdCheckingAccount = CType(value.Id,Long)
                Else
                    Me._IdCheckingAccount = CType(Nothing, System.Nullable(Of Long))
                End If
                ' Only the association name is reported, so listeners get no separate
                ' PropertyChanged for the key column updated above.
                Me.SendPropertyChanged(eHJNYN113(72394))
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
            ' Same flow as Main_CheckingAccounts: proceed on a differing entity or an untouched
            ' reference, unlink from the old employee, then link to the new one.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._PR_EmployeeInfo.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    ' The reference is cleared before Remove so a re-entrant call with Nothing
                    ' sees no change and stops.
                    Me._PR_EmployeeInfo.Entity = Nothing
                    previousValue.Main_CheckRegister.Remove(Me)
                End If
                Me._PR_EmployeeInfo.Entity = value
                ' The key field is written directly, bypassing the IdEmployee setter that would
                ' throw here. It ends equal to value.Id, or Nothing when the employee is cleared.
                If ((value Is Nothing)  _
                            = false) Then
                    value.Main_CheckRegister.Add(Me)
                    Me._IdEmployee = CType(value.Id,Long)
                    Me._IdEmployee = CType(value.Id,Long)
                    Me._IdEmployee = CType(value.Id,Long)
                    Me._IdEmployee = CType(value.Id,Long)
                Else
                    Me._IdEmployee = CType(Nothing, System.Nullable(Of Long))
                    Me._IdEmployee = CType(Nothing, System.Nullable(Of Long))
                    Me._IdEmployee = CType(Nothing, System.Nullable(Of Long))
                    Me._IdEmployee = CType(Nothing, System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged(eHJNYN113(72440))
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Ledger rows link back through their IdMainCheckRegister column to this row's Id.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="MainCheckRegisterId", Storage:="_GL_Ledger", ThisKey:="Id", OtherKey:="IdMainCheckRegister", DeleteRule:="NO ACTION")>  _
    Public Property GL_Ledger() As System.Data.Linq.EntitySet(Of GL_Ledger)
        Get
            Return Me._GL_Ledger
        End Get
        Set
            ' Assign swaps the ledger rows, running detach on removed rows and attach on added
            ' ones.
            Me._GL_Ledger.Assign(Value)
        End Set
    End Property
    
    ''' <summary>
    ''' The DataContext subscribes to PropertyChanging to learn that an attached object is about to
    ''' be modified; bound controls typically use PropertyChanged.
    ''' </summary>
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Overridable so a derived class can add behaviour around every change notification.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the delegate field Visual Basic declares for the
        ' PropertyChanging event; Nothing means no subscriber.
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, Main_CheckRegister.emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        ' The subscriber check skips building a new PropertyChangedEventArgs when no one is
        ' listening.
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
    ''' <summary>
    ''' Called by the EntitySet when a deduction row is added. PropertyChanging flags this row to
    ''' the tracker, then the child's back reference is set to this row.
    ''' </summary>
    Private Sub attach_PR_DeductionInformation(ByVal entity As PR_DeductionInformation)
        Me.SendPropertyChanging
        entity.Main_CheckRegister = Me
    End Sub
    
    ''' <summary>
    ''' Called when a deduction row is removed from the set; the child's back reference is cleared
    ''' so it no longer points here.
    ''' </summary>
    Private Sub detach_PR_DeductionInformation(ByVal entity As PR_DeductionInformation)
        Me.SendPropertyChanging
        entity.Main_CheckRegister = Nothing
    End Sub
    
    ''' <summary>
    ''' Same attach pattern for pay rows: notify first, then point the child at this row.
    ''' </summary>
    Private Sub attach_PR_PayInformation(ByVal entity As PR_PayInformation)
        Me.SendPropertyChanging
        entity.Main_CheckRegister = Me
    End Sub
    
    Private Sub detach_PR_PayInformation(ByVal entity As PR_PayInformation)
        Me.SendPropertyChanging
        entity.Main_CheckRegister = Nothing
    End Sub
    
    ''' <summary>
    ''' Same attach pattern for tax rows, with the notification raised before the back reference is
    ''' set.
    ''' </summary>
    Private Sub attach_PR_TaxInformation(ByVal entity As PR_TaxInformation)
        Me.SendPropertyChanging
        entity.Main_CheckRegister = Me
    End Sub
    
    Private Sub detach_PR_TaxInformation(ByVal entity As PR_TaxInformation)
        Me.SendPropertyChanging
        entity.Main_CheckRegister = Nothing
    End Sub
    
    ''' <summary>
    ''' Called when a ledger row joins GL_Ledger. The notification precedes the back-reference write
    ''' so the tracker sees this row as changing.
    ''' </summary>
    Private Sub attach_GL_Ledger(ByVal entity As GL_Ledger)
        Me.SendPropertyChanging
        entity.Main_CheckRegister = Me
    End Sub
    
    ''' <summary>
    ''' Called when a ledger row leaves GL_Ledger; its back reference is cleared after the change
    ''' notification.
    ''' </summary>
    Private Sub detach_GL_Ledger(ByVal entity As GL_Ledger)
        Me.SendPropertyChanging
        entity.Main_CheckRegister = Nothing
    End Sub
End Class
End Namespace
