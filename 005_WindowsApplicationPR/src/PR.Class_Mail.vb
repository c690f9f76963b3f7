''' <summary>
''' Enumerations of payroll screens, payroll item types, edit modes and payroll entry types, where
''' some members are aliases that share another member's value.
''' </summary>
Public Enum AME_Form
    _PR_ListEntries = 0
    _PR_PrintCheck = 1
    _PR_PayTypes = 2
    _PR_PreTaxDed = 3
    _PR_MiscDed = 4
    _PR_Employee = 5
    _PR_CustomReport = 6
    _PR_TaxDepositPayee = 7
    frmCheckRegister = 8
    ' The checks of one account to print: the query the print screen asks for.
    frmCheckRegisterWithdrawals = _PR_PrintCheck
    ''' <summary>
    ''' _PR_PayType equals 2 and _PR_Employees equals 5, matching _PR_PayTypes and _PR_Employee.
    ''' </summary>
    _PR_PayType = _PR_PayTypes
    _PR_Employees = _PR_Employee
End Enum
Public Enum AME_PR_Types
    _PayType = 0
    _MiscDeduction = 1
    _PreTaxDeduction = 2
    _StdTax = 3
    ''' <summary>
    ''' g_PAY_TYPE is 0 and g_PRE_DEDUCTION is 2, the same as _PayType and _PreTaxDeduction.
    ''' </summary>
    g_PAY_TYPE = _PayType
    g_PRE_DEDUCTION = _PreTaxDeduction
End Enum
Public Enum AME_Status
    _Add = 0
    _View = 1
    _Update = 2
    _Delete = 3
End Enum
Public Enum PR_TypeEntries
    _BackOutCheck = 0
    _GTN = 1
    _ATF = 2
    _NTG = 3
    _EditCheck = 4
    _Holiday = 5
    _TL = 6
    None = 7
    ''' <summary>
    ''' Taxes shares value 4 with _EditCheck, so comparisons cannot tell the two apart.
    ''' </summary>
    Taxes = _EditCheck
End Enum
Partial Public Class Class_Mail


End Class
