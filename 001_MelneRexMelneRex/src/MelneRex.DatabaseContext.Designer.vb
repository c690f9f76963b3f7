Option Strict On
Option Explicit On

Imports system.data.sqlclient
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<System.Data.Linq.Mapping.DatabaseAttribute(Name:="C:\Projects\MelneRex\MelneRex\Resources\MyDatabase.sdf")>  _
Public Class MyDatabaseContext
    Inherits System.Data.Linq.DataContext
    
    Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource
    
    Shared Sub New()
        OnCreated()
        mappingSource = New System.Data.Linq.Mapping.AttributeMappingSource()
    End Sub

    Public Sub New()
        MyBase.New(Global.MelneRex.MelneRex.My.MySettings.Default.C__Projects_MelneRex_MelneRex_Resources_MyDatabase_SDFConnectionString, mappingSource)
        OnCreated
    End Sub
    
    Public Sub New(ByVal connection As String)
        MyBase.New(connection, mappingSource)
        OnCreated
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection)
        MyBase.New(connection, mappingSource)
        OnCreated
    End Sub
    
    Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
        OnCreated
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
        OnCreated
    End Sub
    
    Public ReadOnly Property AP_Ledger As System.Data.Linq.Table(Of AP_Ledger)
        Get
            Return Me.GetTable(Of AP_Ledger)
        End Get
    End Property
    
    Public ReadOnly Property AP_LedgerDetails As System.Data.Linq.Table(Of AP_LedgerDetails)
        Get
            Return Me.GetTable(Of AP_LedgerDetails)
        End Get
    End Property
    
    Public ReadOnly Property AP_PaymentDetails As System.Data.Linq.Table(Of AP_PaymentDetails)
        Get
            Return Me.GetTable(Of AP_PaymentDetails)
        End Get
    End Property
    
    Public ReadOnly Property AP_Payments As System.Data.Linq.Table(Of AP_Payments)
        Get
            Return Me.GetTable(Of AP_Payments)
        End Get
    End Property
    
    Public ReadOnly Property AP_Setup As System.Data.Linq.Table(Of AP_Setup)
        Get
            Return Me.GetTable(Of AP_Setup)
        End Get
    End Property
    
    Public ReadOnly Property AP_SysInfo As System.Data.Linq.Table(Of AP_SysInfo)
        Get
            Return Me.GetTable(Of AP_SysInfo)
        End Get
    End Property
    
    Public ReadOnly Property AR_AccountsGL As System.Data.Linq.Table(Of AR_AccountsGL)
        Get
            Return Me.GetTable(Of AR_AccountsGL)
        End Get
    End Property
    
    Public ReadOnly Property AR_CreditDetails As System.Data.Linq.Table(Of AR_CreditDetails)
        Get
            Return Me.GetTable(Of AR_CreditDetails)
        End Get
    End Property
    
    Public ReadOnly Property AR_Credits As System.Data.Linq.Table(Of AR_Credits)
        Get
            Return Me.GetTable(Of AR_Credits)
        End Get
    End Property
    
    Public ReadOnly Property AR_Customers As System.Data.Linq.Table(Of AR_Customers)
        Get
            Return Me.GetTable(Of AR_Customers)
        End Get
    End Property
    
    Public ReadOnly Property AR_InvoiceDetails As System.Data.Linq.Table(Of AR_InvoiceDetails)
        Get
            Return Me.GetTable(Of AR_InvoiceDetails)
        End Get
    End Property
    
    Public ReadOnly Property AR_Invoices As System.Data.Linq.Table(Of AR_Invoices)
        Get
            Return Me.GetTable(Of AR_Invoices)
        End Get
    End Property
    
    Public ReadOnly Property AR_PaymentDetails As System.Data.Linq.Table(Of AR_PaymentDetails)
        Get
            Return Me.GetTable(Of AR_PaymentDetails)
        End Get
    End Property
    
    Public ReadOnly Property AR_Payments As System.Data.Linq.Table(Of AR_Payments)
        Get
            Return Me.GetTable(Of AR_Payments)
        End Get
    End Property
    
    Public ReadOnly Property AR_RecurringChargesDetails As System.Data.Linq.Table(Of AR_RecurringChargesDetails)
        Get
            Return Me.GetTable(Of AR_RecurringChargesDetails)
        End Get
    End Property
    
    Public ReadOnly Property AR_RecurringChargesInfo As System.Data.Linq.Table(Of AR_RecurringChargesInfo)
        Get
            Return Me.GetTable(Of AR_RecurringChargesInfo)
        End Get
    End Property
    
    Public ReadOnly Property AR_SalesItems As System.Data.Linq.Table(Of AR_SalesItems)
        Get
            Return Me.GetTable(Of AR_SalesItems)
        End Get
    End Property
    
    Public ReadOnly Property AR_SalesPeople As System.Data.Linq.Table(Of AR_SalesPeople)
        Get
            Return Me.GetTable(Of AR_SalesPeople)
        End Get
    End Property
    
    Public ReadOnly Property AR_SalesTaxes As System.Data.Linq.Table(Of AR_SalesTaxes)
        Get
            Return Me.GetTable(Of AR_SalesTaxes)
        End Get
    End Property
    
    Public ReadOnly Property AR_SecondLocation As System.Data.Linq.Table(Of AR_SecondLocation)
        Get
            Return Me.GetTable(Of AR_SecondLocation)
        End Get
    End Property
    
    Public ReadOnly Property AR_Setup As System.Data.Linq.Table(Of AR_Setup)
        Get
            Return Me.GetTable(Of AR_Setup)
        End Get
    End Property
    
    Public ReadOnly Property AR_Shippers As System.Data.Linq.Table(Of AR_Shippers)
        Get
            Return Me.GetTable(Of AR_Shippers)
        End Get
    End Property
    
    Public ReadOnly Property GL_Assets As System.Data.Linq.Table(Of GL_Assets)
        Get
            Return Me.GetTable(Of GL_Assets)
        End Get
    End Property
    
    Public ReadOnly Property GL_Budget As System.Data.Linq.Table(Of GL_Budget)
        Get
            Return Me.GetTable(Of GL_Budget)
        End Get
    End Property
    
    Public ReadOnly Property GL_ChartOfAccounts As System.Data.Linq.Table(Of GL_ChartOfAccounts)
        Get
            Return Me.GetTable(Of GL_ChartOfAccounts)
        End Get
    End Property
    
    Public ReadOnly Property GL_GroupChartOfAccounts As System.Data.Linq.Table(Of GL_GroupChartOfAccounts)
        Get
            Return Me.GetTable(Of GL_GroupChartOfAccounts)
        End Get
    End Property
    
    Public ReadOnly Property GL_Journal As System.Data.Linq.Table(Of GL_Journal)
        Get
            Return Me.GetTable(Of GL_Journal)
        End Get
    End Property
    
    Public ReadOnly Property GL_Ledger As System.Data.Linq.Table(Of GL_Ledger)
        Get
            Return Me.GetTable(Of GL_Ledger)
        End Get
    End Property
    
    Public ReadOnly Property GL_LedgerDetails As System.Data.Linq.Table(Of GL_LedgerDetails)
        Get
            Return Me.GetTable(Of GL_LedgerDetails)
        End Get
    End Property
    
    Public ReadOnly Property GL_Master As System.Data.Linq.Table(Of GL_Master)
        Get
            Return Me.GetTable(Of GL_Master)
        End Get
    End Property
    
    Public ReadOnly Property GL_RangeOfAccounts As System.Data.Linq.Table(Of GL_RangeOfAccounts)
        Get
            Return Me.GetTable(Of GL_RangeOfAccounts)
        End Get
    End Property
    
    Public ReadOnly Property GL_RecurringEntries As System.Data.Linq.Table(Of GL_RecurringEntries)
        Get
            Return Me.GetTable(Of GL_RecurringEntries)
        End Get
    End Property
    
    Public ReadOnly Property GL_RecurringEntriesDetails As System.Data.Linq.Table(Of GL_RecurringEntriesDetails)
        Get
            Return Me.GetTable(Of GL_RecurringEntriesDetails)
        End Get
    End Property
    
    Public ReadOnly Property GL_ReservedAccountsGL As System.Data.Linq.Table(Of GL_ReservedAccountsGL)
        Get
            Return Me.GetTable(Of GL_ReservedAccountsGL)
        End Get
    End Property
    
    Public ReadOnly Property GL_ReservedAccountsPR As System.Data.Linq.Table(Of GL_ReservedAccountsPR)
        Get
            Return Me.GetTable(Of GL_ReservedAccountsPR)
        End Get
    End Property
    
    Public ReadOnly Property GL_Setup As System.Data.Linq.Table(Of GL_Setup)
        Get
            Return Me.GetTable(Of GL_Setup)
        End Get
    End Property
    
    Public ReadOnly Property GL_SysInfo As System.Data.Linq.Table(Of GL_SysInfo)
        Get
            Return Me.GetTable(Of GL_SysInfo)
        End Get
    End Property
    
    Public ReadOnly Property GL_YearEndClose As System.Data.Linq.Table(Of GL_YearEndClose)
        Get
            Return Me.GetTable(Of GL_YearEndClose)
        End Get
    End Property
    
    Public ReadOnly Property Main_1099 As System.Data.Linq.Table(Of Main_1099)
        Get
            Return Me.GetTable(Of Main_1099)
        End Get
    End Property
    
    Public ReadOnly Property Main_AddressInfo As System.Data.Linq.Table(Of Main_AddressInfo)
        Get
            Return Me.GetTable(Of Main_AddressInfo)
        End Get
    End Property
    
    Public ReadOnly Property Main_BusinessInfo As System.Data.Linq.Table(Of Main_BusinessInfo)
        Get
            Return Me.GetTable(Of Main_BusinessInfo)
        End Get
    End Property
    
    Public ReadOnly Property Main_CheckingAccounts As System.Data.Linq.Table(Of Main_CheckingAccounts)
        Get
            Return Me.GetTable(Of Main_CheckingAccounts)
        End Get
    End Property
    
    Public ReadOnly Property Main_CheckRegister As System.Data.Linq.Table(Of Main_CheckRegister)
        Get
            Return Me.GetTable(Of Main_CheckRegister)
        End Get
    End Property
    
    Public ReadOnly Property Main_DeleteHistory As System.Data.Linq.Table(Of Main_DeleteHistory)
        Get
            Return Me.GetTable(Of Main_DeleteHistory)
        End Get
    End Property
    
    Public ReadOnly Property Main_Departments As System.Data.Linq.Table(Of Main_Departments)
        Get
            Return Me.GetTable(Of Main_Departments)
        End Get
    End Property
    
    Public ReadOnly Property Main_PostToGL As System.Data.Linq.Table(Of Main_PostToGL)
        Get
            Return Me.GetTable(Of Main_PostToGL)
        End Get
    End Property
    
    Public ReadOnly Property Main_Signature As System.Data.Linq.Table(Of Main_Signature)
        Get
            Return Me.GetTable(Of Main_Signature)
        End Get
    End Property
    
    Public ReadOnly Property Main_SpecialFiles As System.Data.Linq.Table(Of Main_SpecialFiles)
        Get
            Return Me.GetTable(Of Main_SpecialFiles)
        End Get
    End Property
    
    Public ReadOnly Property Main_SystemInfo As System.Data.Linq.Table(Of Main_SystemInfo)
        Get
            Return Me.GetTable(Of Main_SystemInfo)
        End Get
    End Property
    
    Public ReadOnly Property Main_VendorDetails As System.Data.Linq.Table(Of Main_VendorDetails)
        Get
            Return Me.GetTable(Of Main_VendorDetails)
        End Get
    End Property
    
    Public ReadOnly Property Main_Vendors As System.Data.Linq.Table(Of Main_Vendors)
        Get
            Return Me.GetTable(Of Main_Vendors)
        End Get
    End Property
    
    Public ReadOnly Property PR_DeductionInformation As System.Data.Linq.Table(Of PR_DeductionInformation)
        Get
            Return Me.GetTable(Of PR_DeductionInformation)
        End Get
    End Property
    
    Public ReadOnly Property PR_Descriptions As System.Data.Linq.Table(Of PR_Descriptions)
        Get
            Return Me.GetTable(Of PR_Descriptions)
        End Get
    End Property
    
    Public ReadOnly Property PR_DirectDepositInfo As System.Data.Linq.Table(Of PR_DirectDepositInfo)
        Get
            Return Me.GetTable(Of PR_DirectDepositInfo)
        End Get
    End Property
    
    Public ReadOnly Property PR_EmployeeInfo As System.Data.Linq.Table(Of PR_EmployeeInfo)
        Get
            Return Me.GetTable(Of PR_EmployeeInfo)
        End Get
    End Property
    
    Public ReadOnly Property PR_EmployeeMiscDefault As System.Data.Linq.Table(Of PR_EmployeeMiscDefault)
        Get
            Return Me.GetTable(Of PR_EmployeeMiscDefault)
        End Get
    End Property
    
    Public ReadOnly Property PR_EmployeePayDefault As System.Data.Linq.Table(Of PR_EmployeePayDefault)
        Get
            Return Me.GetTable(Of PR_EmployeePayDefault)
        End Get
    End Property
    
    Public ReadOnly Property PR_EmployeePreTaxDefault As System.Data.Linq.Table(Of PR_EmployeePreTaxDefault)
        Get
            Return Me.GetTable(Of PR_EmployeePreTaxDefault)
        End Get
    End Property
    
    Public ReadOnly Property PR_LocalityCode As System.Data.Linq.Table(Of PR_LocalityCode)
        Get
            Return Me.GetTable(Of PR_LocalityCode)
        End Get
    End Property
    
    Public ReadOnly Property PR_LocalityRateInfo As System.Data.Linq.Table(Of PR_LocalityRateInfo)
        Get
            Return Me.GetTable(Of PR_LocalityRateInfo)
        End Get
    End Property
    
    Public ReadOnly Property PR_MiscDeduction As System.Data.Linq.Table(Of PR_MiscDeduction)
        Get
            Return Me.GetTable(Of PR_MiscDeduction)
        End Get
    End Property
    
    Public ReadOnly Property PR_PayInformation As System.Data.Linq.Table(Of PR_PayInformation)
        Get
            Return Me.GetTable(Of PR_PayInformation)
        End Get
    End Property
    
    Public ReadOnly Property PR_PayType As System.Data.Linq.Table(Of PR_PayType)
        Get
            Return Me.GetTable(Of PR_PayType)
        End Get
    End Property
    
    Public ReadOnly Property PR_PreTaxDeduction As System.Data.Linq.Table(Of PR_PreTaxDeduction)
        Get
            Return Me.GetTable(Of PR_PreTaxDeduction)
        End Get
    End Property
    
    Public ReadOnly Property PR_ResAccountInfo As System.Data.Linq.Table(Of PR_ResAccountInfo)
        Get
            Return Me.GetTable(Of PR_ResAccountInfo)
        End Get
    End Property
    
    Public ReadOnly Property PR_RiskClass As System.Data.Linq.Table(Of PR_RiskClass)
        Get
            Return Me.GetTable(Of PR_RiskClass)
        End Get
    End Property
    
    Public ReadOnly Property PR_Setup As System.Data.Linq.Table(Of PR_Setup)
        Get
            Return Me.GetTable(Of PR_Setup)
        End Get
    End Property
    
    Public ReadOnly Property PR_StateID As System.Data.Linq.Table(Of PR_StateID)
        Get
            Return Me.GetTable(Of PR_StateID)
        End Get
    End Property
    
    Public ReadOnly Property PR_StateTaxes As System.Data.Linq.Table(Of PR_StateTaxes)
        Get
            Return Me.GetTable(Of PR_StateTaxes)
        End Get
    End Property
    
    Public ReadOnly Property PR_StateTaxInfo As System.Data.Linq.Table(Of PR_StateTaxInfo)
        Get
            Return Me.GetTable(Of PR_StateTaxInfo)
        End Get
    End Property
    
    Public ReadOnly Property PR_TaxDepositPayeeInformation As System.Data.Linq.Table(Of PR_TaxDepositPayeeInformation)
        Get
            Return Me.GetTable(Of PR_TaxDepositPayeeInformation)
        End Get
    End Property
    
    Public ReadOnly Property PR_TaxDirectDepositInfo As System.Data.Linq.Table(Of PR_TaxDirectDepositInfo)
        Get
            Return Me.GetTable(Of PR_TaxDirectDepositInfo)
        End Get
    End Property
    
    Public ReadOnly Property PR_TaxInformation As System.Data.Linq.Table(Of PR_TaxInformation)
        Get
            Return Me.GetTable(Of PR_TaxInformation)
        End Get
    End Property
    
    Public ReadOnly Property PR_TimeCard As System.Data.Linq.Table(Of PR_TimeCard)
        Get
            Return Me.GetTable(Of PR_TimeCard)
        End Get
    End Property
    
    Public ReadOnly Property PR_TimeCardDetails As System.Data.Linq.Table(Of PR_TimeCardDetails)
        Get
            Return Me.GetTable(Of PR_TimeCardDetails)
        End Get
    End Property
    
    Public ReadOnly Property PR_VacationAndSick As System.Data.Linq.Table(Of PR_VacationAndSick)
        Get
            Return Me.GetTable(Of PR_VacationAndSick)
        End Get
    End Property
    
    Public ReadOnly Property PR_W2Information As System.Data.Linq.Table(Of PR_W2Information)
        Get
            Return Me.GetTable(Of PR_W2Information)
        End Get
    End Property
    
    Public ReadOnly Property PR_W2LocalAndStateAdditionalInfo As System.Data.Linq.Table(Of PR_W2LocalAndStateAdditionalInfo)
        Get
            Return Me.GetTable(Of PR_W2LocalAndStateAdditionalInfo)
        End Get
    End Property
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Shared Sub OnCreated
    End Sub
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Shared Function DeletePR_ResAccountInfoFile As Boolean
        Return true
    End Function
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Shared Function DeletePR_W2LocalAndStateAdditionalInfoFile As Boolean
        Return true
    End Function
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Shared Sub UpdatePR_ResAccountInfoFile(ByVal original As Object, ByVal current As Object, ByVal changeAction As Object)
    End Sub
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Shared Sub UpdatePR_W2LocalAndStateAdditionalInfoFile(ByVal original As Object, ByVal current As Object, ByVal changeAction As Object)
    End Sub
End Class
