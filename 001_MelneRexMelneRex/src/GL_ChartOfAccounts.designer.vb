Option Strict On
Option Explicit On


<Global.System.Data.Linq.Mapping.TableAttribute()>  _
Public Class GL_ChartOfAccounts
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _Id As Long
    
    Private _IdGroup As Global.System.Nullable(Of Long)
    
    Private _AccountActive As Global.System.Nullable(Of Boolean)
    
    Private _AccountName As String
    
    Private _AccountNumber As Global.System.Nullable(Of Double)
    
    Private _AccountCashFlow As Global.System.Nullable(Of Short)
    
    Private _AccountConsolidateThru As Global.System.Nullable(Of Double)
    
    Private _AccountType As Global.System.Nullable(Of Short)
    
    Private _PR_EmployeeInfo As Global.System.Data.Linq.EntitySet(Of PR_EmployeeInfo)
    
    Private _AR_AccountsGL As Global.System.Data.Linq.EntitySet(Of AR_AccountsGL)
    
    Private _AR_DebitID As Global.System.Data.Linq.EntitySet(Of AR_AccountsGL)
    
    Private _AR_SalesItems As Global.System.Data.Linq.EntitySet(Of AR_SalesItems)
    
    Private _Main_VendorDetails As Global.System.Data.Linq.EntitySet(Of Main_VendorDetails)
    
    Private _GL_Budget As Global.System.Data.Linq.EntitySet(Of GL_Budget)
    
    Private _GL_Master As Global.System.Data.Linq.EntitySet(Of GL_Master)
    
    Private _Main_CheckingAccounts As Global.System.Data.Linq.EntitySet(Of Main_CheckingAccounts)
    
    Private _GL_Assets As Global.System.Data.Linq.EntitySet(Of GL_Assets)
    
    Private _PR_ResAccountInfo As Global.System.Data.Linq.EntitySet(Of PR_ResAccountInfo)
    
    Private _DebitAccountID As Global.System.Data.Linq.EntitySet(Of PR_ResAccountInfo)
    
    Private _ExpenseAccountRelation As Global.System.Data.Linq.EntitySet(Of GL_Assets)
    
    Private _GL_GroupChartOfAccounts As Global.System.Data.Linq.EntityRef(Of GL_GroupChartOfAccounts)
    
    Private _AP_LedgerDetails As Global.System.Data.Linq.EntitySet(Of AP_LedgerDetails)
    
    Private _AP_Setup As Global.System.Data.Linq.EntitySet(Of AP_Setup)
    
    Public Sub New()
        MyBase.New
        Me._PR_EmployeeInfo = New System.Data.Linq.EntitySet(Of PR_EmployeeInfo)(AddressOf Me.attach_PR_EmployeeInfo, AddressOf Me.detach_PR_EmployeeInfo)
        Me._AR_AccountsGL = New System.Data.Linq.EntitySet(Of AR_AccountsGL)(AddressOf Me.attach_AR_AccountsGL, AddressOf Me.detach_AR_AccountsGL)
        Me._AR_DebitID = New System.Data.Linq.EntitySet(Of AR_AccountsGL)(AddressOf Me.attach_AR_DebitID, AddressOf Me.detach_AR_DebitID)
        Me._AR_SalesItems = New System.Data.Linq.EntitySet(Of AR_SalesItems)(AddressOf Me.attach_AR_SalesItems, AddressOf Me.detach_AR_SalesItems)
        Me._Main_VendorDetails = New System.Data.Linq.EntitySet(Of Main_VendorDetails)(AddressOf Me.attach_Main_VendorDetails, AddressOf Me.detach_Main_VendorDetails)
        Me._GL_Budget = New System.Data.Linq.EntitySet(Of GL_Budget)(AddressOf Me.attach_GL_Budget, AddressOf Me.detach_GL_Budget)
        Me._GL_Master = New System.Data.Linq.EntitySet(Of GL_Master)(AddressOf Me.attach_GL_Master, AddressOf Me.detach_GL_Master)
        Me._Main_CheckingAccounts = New System.Data.Linq.EntitySet(Of Main_CheckingAccounts)(AddressOf Me.attach_Main_CheckingAccounts, AddressOf Me.detach_Main_CheckingAccounts)
        Me._GL_Assets = New System.Data.Linq.EntitySet(Of GL_Assets)(AddressOf Me.attach_GL_Assets, AddressOf Me.detach_GL_Assets)
        Me._PR_ResAccountInfo = New System.Data.Linq.EntitySet(Of PR_ResAccountInfo)(AddressOf Me.attach_PR_ResAccountInfo, AddressOf Me.detach_PR_ResAccountInfo)
        Me._DebitAccountID = New System.Data.Linq.EntitySet(Of PR_ResAccountInfo)(AddressOf Me.attach_DebitAccountID, AddressOf Me.detach_DebitAccountID)
        Me._ExpenseAccountRelation = New System.Data.Linq.EntitySet(Of GL_Assets)(AddressOf Me.attach_ExpenseAccountRelation, AddressOf Me.detach_ExpenseAccountRelation)
        Me._GL_GroupChartOfAccounts = CType(Nothing, System.Data.Linq.EntityRef(Of GL_GroupChartOfAccounts))
        Me._AP_LedgerDetails = New System.Data.Linq.EntitySet(Of AP_LedgerDetails)(AddressOf Me.attach_AP_LedgerDetails, AddressOf Me.detach_AP_LedgerDetails)
        Me._AP_Setup = New System.Data.Linq.EntitySet(Of AP_Setup)(AddressOf Me.attach_AP_Setup, AddressOf Me.detach_AP_Setup)
    End Sub
    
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idGroup", Storage:="_IdGroup", DbType:="BigInt")>  _
    Public Property IdGroup() As Global.System.Nullable(Of Long)
        Get
            Return Me._IdGroup
        End Get
        Set
            If (Me._IdGroup.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IdGroup = value
                Me.SendPropertyChanged("IdGroup")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountActive", DbType:="Bit")>  _
    Public Property AccountActive() As Global.System.Nullable(Of Boolean)
        Get
            Return Me._AccountActive
        End Get
        Set
            If (Me._AccountActive.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AccountActive = value
                Me.SendPropertyChanged("AccountActive")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountName", DbType:="NVarChar(50)")>  _
    Public Property AccountName() As String
        Get
            Return Me._AccountName
        End Get
        Set
            If (String.Equals(Me._AccountName, value) = false) Then
                Me.SendPropertyChanging
                Me._AccountName = value
                Me.SendPropertyChanged("AccountName")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountNumber", DbType:="Float")>  _
    Public Property AccountNumber() As Global.System.Nullable(Of Double)
        Get
            Return Me._AccountNumber
        End Get
        Set
            If (Me._AccountNumber.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AccountNumber = value
                Me.SendPropertyChanged("AccountNumber")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountCashFlow", DbType:="SmallInt")>  _
    Public Property AccountCashFlow() As Global.System.Nullable(Of Short)
        Get
            Return Me._AccountCashFlow
        End Get
        Set
            If (Me._AccountCashFlow.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AccountCashFlow = value
                Me.SendPropertyChanged("AccountCashFlow")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountConsolidateThru", DbType:="Float")>  _
    Public Property AccountConsolidateThru() As Global.System.Nullable(Of Double)
        Get
            Return Me._AccountConsolidateThru
        End Get
        Set
            If (Me._AccountConsolidateThru.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AccountConsolidateThru = value
                Me.SendPropertyChanged("AccountConsolidateThru")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountType", DbType:="SmallInt")>  _
    Public Property AccountType() As Global.System.Nullable(Of Short)
        Get
            Return Me._AccountType
        End Get
        Set
            If (Me._AccountType.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AccountType = value
                Me.SendPropertyChanged("AccountType")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AccountID", Storage:="_PR_EmployeeInfo", ThisKey:="Id", OtherKey:="AlternateAccount", DeleteRule:="NO ACTION")>  _
    Public Property PR_EmployeeInfo() As Global.System.Data.Linq.EntitySet(Of PR_EmployeeInfo)
        Get
            Return Me._PR_EmployeeInfo
        End Get
        Set
            Me._PR_EmployeeInfo.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AR_CreditID", Storage:="_AR_AccountsGL", ThisKey:="Id", OtherKey:="Credit", DeleteRule:="NO ACTION")>  _
    Public Property AR_AccountsGL() As Global.System.Data.Linq.EntitySet(Of AR_AccountsGL)
        Get
            Return Me._AR_AccountsGL
        End Get
        Set
            Me._AR_AccountsGL.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AR_DebitID", Storage:="_AR_DebitID", ThisKey:="Id", OtherKey:="Debit", DeleteRule:="NO ACTION")>  _
    Public Property AR_DebitID() As Global.System.Data.Linq.EntitySet(Of AR_AccountsGL)
        Get
            Return Me._AR_DebitID
        End Get
        Set
            Me._AR_DebitID.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AR_GLAccountID", Storage:="_AR_SalesItems", ThisKey:="Id", OtherKey:="GLAccount", DeleteRule:="NO ACTION")>  _
    Public Property AR_SalesItems() As Global.System.Data.Linq.EntitySet(Of AR_SalesItems)
        Get
            Return Me._AR_SalesItems
        End Get
        Set
            Me._AR_SalesItems.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ChartOfAccountID", Storage:="_Main_VendorDetails", ThisKey:="Id", OtherKey:="ChartOfAccountsID", DeleteRule:="NO ACTION")>  _
    Public Property Main_VendorDetails() As Global.System.Data.Linq.EntitySet(Of Main_VendorDetails)
        Get
            Return Me._Main_VendorDetails
        End Get
        Set
            Me._Main_VendorDetails.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ChartOfAccountsId", Storage:="_GL_Budget", ThisKey:="Id,Id,Id", OtherKey:="IdChartOfAccounts,IdChartOfAccounts,IdChartOfAccounts", DeleteRule:="NO ACTION")>  _
    Public Property GL_Budget() As Global.System.Data.Linq.EntitySet(Of GL_Budget)
        Get
            Return Me._GL_Budget
        End Get
        Set
            Me._GL_Budget.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ChartOfAccountsId", Storage:="_GL_Master", ThisKey:="Id,Id,Id", OtherKey:="IdChartOfAccounts,IdChartOfAccounts,IdChartOfAccounts", DeleteRule:="NO ACTION")>  _
    Public Property GL_Master() As Global.System.Data.Linq.EntitySet(Of GL_Master)
        Get
            Return Me._GL_Master
        End Get
        Set
            Me._GL_Master.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ChartOfAccountsId", Storage:="_Main_CheckingAccounts", ThisKey:="Id,Id,Id", OtherKey:="IdChartOfAccounts,IdChartOfAccounts,IdChartOfAccounts", DeleteRule:="NO ACTION")>  _
    Public Property Main_CheckingAccounts() As Global.System.Data.Linq.EntitySet(Of Main_CheckingAccounts)
        Get
            Return Me._Main_CheckingAccounts
        End Get
        Set
            Me._Main_CheckingAccounts.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ContraAccountRelation", Storage:="_GL_Assets", ThisKey:="Id", OtherKey:="ContraAccount", DeleteRule:="NO ACTION")>  _
    Public Property GL_Assets() As Global.System.Data.Linq.EntitySet(Of GL_Assets)
        Get
            Return Me._GL_Assets
        End Get
        Set
            Me._GL_Assets.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CreditAccountID", Storage:="_PR_ResAccountInfo", ThisKey:="Id", OtherKey:="Credit", DeleteRule:="NO ACTION")>  _
    Public Property PR_ResAccountInfo() As Global.System.Data.Linq.EntitySet(Of PR_ResAccountInfo)
        Get
            Return Me._PR_ResAccountInfo
        End Get
        Set
            Me._PR_ResAccountInfo.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="DebitAccountID", Storage:="_DebitAccountID", ThisKey:="Id", OtherKey:="Debit", DeleteRule:="NO ACTION")>  _
    Public Property DebitAccountID() As Global.System.Data.Linq.EntitySet(Of PR_ResAccountInfo)
        Get
            Return Me._DebitAccountID
        End Get
        Set
            Me._DebitAccountID.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ExpenseAccountRelation", Storage:="_ExpenseAccountRelation", ThisKey:="Id", OtherKey:="ExpenseAccount", DeleteRule:="NO ACTION")>  _
    Public Property ExpenseAccountRelation() As Global.System.Data.Linq.EntitySet(Of GL_Assets)
        Get
            Return Me._ExpenseAccountRelation
        End Get
        Set
            Me._ExpenseAccountRelation.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="GroupAccountsID", Storage:="_GL_GroupChartOfAccounts", ThisKey:="IdGroup", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property GL_GroupChartOfAccounts() As GL_GroupChartOfAccounts
        Get
            Return Me._GL_GroupChartOfAccounts.Entity
        End Get
        Set
            Dim previousValue As GL_GroupChartOfAccounts = Me._GL_GroupChartOfAccounts.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._GL_GroupChartOfAccounts.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._GL_GroupChartOfAccounts.Entity = Nothing
                    previousValue.GL_ChartOfAccounts.Remove(Me)
                End If
                Me._GL_GroupChartOfAccounts.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.GL_ChartOfAccounts.Add(Me)
                    Me._IdGroup = value.Id
                Else
                    Me._IdGroup = CType(Nothing, System.Nullable(Of Long))
                End If
                Me.SendPropertyChanged("GL_GroupChartOfAccounts")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idChartOfAccounts", Storage:="_AP_LedgerDetails", ThisKey:="Id", OtherKey:="IdChartOfAccounts", DeleteRule:="NO ACTION")>  _
    Public Property AP_LedgerDetails() As Global.System.Data.Linq.EntitySet(Of AP_LedgerDetails)
        Get
            Return Me._AP_LedgerDetails
        End Get
        Set
            Me._AP_LedgerDetails.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idCoa", Storage:="_AP_Setup", ThisKey:="Id", OtherKey:="IdCoa", DeleteRule:="NO ACTION")>  _
    Public Property AP_Setup() As Global.System.Data.Linq.EntitySet(Of AP_Setup)
        Get
            Return Me._AP_Setup
        End Get
        Set
            Me._AP_Setup.Assign(value)
        End Set
    End Property
    
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
    
    Private Sub attach_PR_EmployeeInfo(ByVal entity As PR_EmployeeInfo)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Me
    End Sub
    
    Private Sub detach_PR_EmployeeInfo(ByVal entity As PR_EmployeeInfo)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Nothing
    End Sub
    
    Private Sub attach_AR_AccountsGL(ByVal entity As AR_AccountsGL)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Me
    End Sub
    
    Private Sub detach_AR_AccountsGL(ByVal entity As AR_AccountsGL)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Nothing
    End Sub
    
    Private Sub attach_AR_DebitID(ByVal entity As AR_AccountsGL)
        Me.SendPropertyChanging
        entity.DebitGL_ChartOfAccounts = Me
    End Sub
    
    Private Sub detach_AR_DebitID(ByVal entity As AR_AccountsGL)
        Me.SendPropertyChanging
        entity.DebitGL_ChartOfAccounts = Nothing
    End Sub
    
    Private Sub attach_AR_SalesItems(ByVal entity As AR_SalesItems)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Me
    End Sub
    
    Private Sub detach_AR_SalesItems(ByVal entity As AR_SalesItems)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Nothing
    End Sub
    
    Private Sub attach_Main_VendorDetails(ByVal entity As Main_VendorDetails)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Me
    End Sub
    
    Private Sub detach_Main_VendorDetails(ByVal entity As Main_VendorDetails)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Nothing
    End Sub
    
    Private Sub attach_GL_Budget(ByVal entity As GL_Budget)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Me
    End Sub
    
    Private Sub detach_GL_Budget(ByVal entity As GL_Budget)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Nothing
    End Sub
    
    Private Sub attach_GL_Master(ByVal entity As GL_Master)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Me
    End Sub
    
    Private Sub detach_GL_Master(ByVal entity As GL_Master)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Nothing
    End Sub
    
    Private Sub attach_Main_CheckingAccounts(ByVal entity As Main_CheckingAccounts)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Me
    End Sub
    
    Private Sub detach_Main_CheckingAccounts(ByVal entity As Main_CheckingAccounts)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Nothing
    End Sub
    
    Private Sub attach_GL_Assets(ByVal entity As GL_Assets)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Me
    End Sub
    
    Private Sub detach_GL_Assets(ByVal entity As GL_Assets)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Nothing
    End Sub
    
    Private Sub attach_PR_ResAccountInfo(ByVal entity As PR_ResAccountInfo)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Me
    End Sub
    
    Private Sub detach_PR_ResAccountInfo(ByVal entity As PR_ResAccountInfo)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Nothing
    End Sub
    
    Private Sub attach_DebitAccountID(ByVal entity As PR_ResAccountInfo)
        Me.SendPropertyChanging
        entity.DebitGL_ChartOfAccounts = Me
    End Sub
    
    Private Sub detach_DebitAccountID(ByVal entity As PR_ResAccountInfo)
        Me.SendPropertyChanging
        entity.DebitGL_ChartOfAccounts = Nothing
    End Sub
    
    Private Sub attach_ExpenseAccountRelation(ByVal entity As GL_Assets)
        Me.SendPropertyChanging
        entity.ExpenseAccountGL_ChartOfAccounts = Me
    End Sub
    
    Private Sub detach_ExpenseAccountRelation(ByVal entity As GL_Assets)
        Me.SendPropertyChanging
        entity.ExpenseAccountGL_ChartOfAccounts = Nothing
    End Sub
    
    Private Sub attach_AP_LedgerDetails(ByVal entity As AP_LedgerDetails)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Me
    End Sub
    
    Private Sub detach_AP_LedgerDetails(ByVal entity As AP_LedgerDetails)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Nothing
    End Sub
    
    Private Sub attach_AP_Setup(ByVal entity As AP_Setup)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Me
    End Sub
    
    Private Sub detach_AP_Setup(ByVal entity As AP_Setup)
        Me.SendPropertyChanging
        entity.GL_ChartOfAccounts = Nothing
    End Sub
End Class
