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
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="id", Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Long
        Get
            Return 0
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="idGroup", Storage:="_IdGroup", DbType:="BigInt")>  _
    Public Property IdGroup() As Global.System.Nullable(Of Long)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountActive", DbType:="Bit")>  _
    Public Property AccountActive() As Global.System.Nullable(Of Boolean)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountName", DbType:="NVarChar(50)")>  _
    Public Property AccountName() As String
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountNumber", DbType:="Float")>  _
    Public Property AccountNumber() As Global.System.Nullable(Of Double)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountCashFlow", DbType:="SmallInt")>  _
    Public Property AccountCashFlow() As Global.System.Nullable(Of Short)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountConsolidateThru", DbType:="Float")>  _
    Public Property AccountConsolidateThru() As Global.System.Nullable(Of Double)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountType", DbType:="SmallInt")>  _
    Public Property AccountType() As Global.System.Nullable(Of Short)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AccountID", Storage:="_PR_EmployeeInfo", ThisKey:="Id", OtherKey:="AlternateAccount", DeleteRule:="NO ACTION")>  _
    Public Property PR_EmployeeInfo() As Global.System.Data.Linq.EntitySet(Of PR_EmployeeInfo)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AR_CreditID", Storage:="_AR_AccountsGL", ThisKey:="Id", OtherKey:="Credit", DeleteRule:="NO ACTION")>  _
    Public Property AR_AccountsGL() As Global.System.Data.Linq.EntitySet(Of AR_AccountsGL)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Storage:="_AR_DebitID", ThisKey:="Id", OtherKey:="Debit", DeleteRule:="NO ACTION")>  _
    Public Property AR_DebitID() As Global.System.Data.Linq.EntitySet(Of AR_AccountsGL)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="AR_GLAccountID", Storage:="_AR_SalesItems", ThisKey:="Id", OtherKey:="GLAccount", DeleteRule:="NO ACTION")>  _
    Public Property AR_SalesItems() As Global.System.Data.Linq.EntitySet(Of AR_SalesItems)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ChartOfAccountID", Storage:="_Main_VendorDetails", ThisKey:="Id", OtherKey:="ChartOfAccountsID", DeleteRule:="NO ACTION")>  _
    Public Property Main_VendorDetails() As Global.System.Data.Linq.EntitySet(Of Main_VendorDetails)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ChartOfAccountsId", Storage:="_GL_Budget", ThisKey:="Id,Id,Id", OtherKey:="IdChartOfAccounts,IdChartOfAccounts,IdChartOfAccounts", DeleteRule:="NO ACTION")>  _
    Public Property GL_Budget() As Global.System.Data.Linq.EntitySet(Of GL_Budget)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ChartOfAccountsId", Storage:="_GL_Master", ThisKey:="Id,Id,Id", OtherKey:="IdChartOfAccounts,IdChartOfAccounts,IdChartOfAccounts", DeleteRule:="NO ACTION")>  _
    Public Property GL_Master() As Global.System.Data.Linq.EntitySet(Of GL_Master)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ChartOfAccountsId", Storage:="_Main_CheckingAccounts", ThisKey:="Id,Id,Id", OtherKey:="IdChartOfAccounts,IdChartOfAccounts,IdChartOfAccounts", DeleteRule:="NO ACTION")>  _
    Public Property Main_CheckingAccounts() As Global.System.Data.Linq.EntitySet(Of Main_CheckingAccounts)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ContraAccountRelation", Storage:="_GL_Assets", ThisKey:="Id", OtherKey:="ContraAccount", DeleteRule:="NO ACTION")>  _
    Public Property GL_Assets() As Global.System.Data.Linq.EntitySet(Of GL_Assets)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="CreditAccountID", Storage:="_PR_ResAccountInfo", ThisKey:="Id", OtherKey:="Credit", DeleteRule:="NO ACTION")>  _
    Public Property PR_ResAccountInfo() As Global.System.Data.Linq.EntitySet(Of PR_ResAccountInfo)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Storage:="_DebitAccountID", ThisKey:="Id", OtherKey:="Debit", DeleteRule:="NO ACTION")>  _
    Public Property DebitAccountID() As Global.System.Data.Linq.EntitySet(Of PR_ResAccountInfo)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Storage:="_ExpenseAccountRelation", ThisKey:="Id", OtherKey:="ExpenseAccount", DeleteRule:="NO ACTION")>  _
    Public Property ExpenseAccountRelation() As Global.System.Data.Linq.EntitySet(Of GL_Assets)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="GroupAccountsID", Storage:="_GL_GroupChartOfAccounts", ThisKey:="IdGroup", OtherKey:="Id", IsForeignKey:=true)>  _
    Public Property GL_GroupChartOfAccounts() As GL_GroupChartOfAccounts
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idChartOfAccounts", Storage:="_AP_LedgerDetails", ThisKey:="Id", OtherKey:="IdChartOfAccounts", DeleteRule:="NO ACTION")>  _
    Public Property AP_LedgerDetails() As Global.System.Data.Linq.EntitySet(Of AP_LedgerDetails)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="idCoa", Storage:="_AP_Setup", ThisKey:="Id", OtherKey:="IdCoa", DeleteRule:="NO ACTION")>  _
    Public Property AP_Setup() As Global.System.Data.Linq.EntitySet(Of AP_Setup)
        Get
            Return Nothing
        End Get
        Set
        End Set
    End Property
    
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
    End Sub
    
    Private Sub attach_PR_EmployeeInfo(ByVal entity As PR_EmployeeInfo)
    End Sub
    
    Private Sub detach_PR_EmployeeInfo(ByVal entity As PR_EmployeeInfo)
    End Sub
    
    Private Sub attach_AR_AccountsGL(ByVal entity As AR_AccountsGL)
    End Sub
    
    Private Sub detach_AR_AccountsGL(ByVal entity As AR_AccountsGL)
    End Sub
    
    Private Sub attach_AR_DebitID(ByVal entity As AR_AccountsGL)
    End Sub
    
    Private Sub detach_AR_DebitID(ByVal entity As AR_AccountsGL)
    End Sub
    
    Private Sub attach_AR_SalesItems(ByVal entity As AR_SalesItems)
    End Sub
    
    Private Sub detach_AR_SalesItems(ByVal entity As AR_SalesItems)
    End Sub
    
    Private Sub attach_Main_VendorDetails(ByVal entity As Main_VendorDetails)
    End Sub
    
    Private Sub detach_Main_VendorDetails(ByVal entity As Main_VendorDetails)
    End Sub
    
    Private Sub attach_GL_Budget(ByVal entity As GL_Budget)
    End Sub
    
    Private Sub detach_GL_Budget(ByVal entity As GL_Budget)
    End Sub
    
    Private Sub attach_GL_Master(ByVal entity As GL_Master)
    End Sub
    
    Private Sub detach_GL_Master(ByVal entity As GL_Master)
    End Sub
    
    Private Sub attach_Main_CheckingAccounts(ByVal entity As Main_CheckingAccounts)
    End Sub
    
    Private Sub detach_Main_CheckingAccounts(ByVal entity As Main_CheckingAccounts)
    End Sub
    
    Private Sub attach_GL_Assets(ByVal entity As GL_Assets)
    End Sub
    
    Private Sub detach_GL_Assets(ByVal entity As GL_Assets)
    End Sub
    
    Private Sub attach_PR_ResAccountInfo(ByVal entity As PR_ResAccountInfo)
    End Sub
    
    Private Sub detach_PR_ResAccountInfo(ByVal entity As PR_ResAccountInfo)
    End Sub
    
    Private Sub attach_DebitAccountID(ByVal entity As PR_ResAccountInfo)
    End Sub
    
    Private Sub detach_DebitAccountID(ByVal entity As PR_ResAccountInfo)
    End Sub
    
    Private Sub attach_ExpenseAccountRelation(ByVal entity As GL_Assets)
    End Sub
    
    Private Sub detach_ExpenseAccountRelation(ByVal entity As GL_Assets)
    End Sub
    
    Private Sub attach_AP_LedgerDetails(ByVal entity As AP_LedgerDetails)
    End Sub
    
    Private Sub detach_AP_LedgerDetails(ByVal entity As AP_LedgerDetails)
    End Sub
    
    Private Sub attach_AP_Setup(ByVal entity As AP_Setup)
    End Sub
    
    Private Sub detach_AP_Setup(ByVal entity As AP_Setup)
    End Sub
End Class
