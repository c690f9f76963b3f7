Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.WindowsRuntime
Imports System.Security.Cryptography
Imports WELSANOR
Imports C1.C1Excel
Imports C1.C1Excel.XF
Imports C1.Win.C1FlexGrid
Imports Microsoft.SqlServer


Partial Module Module_Main

    Friend listRateTable_CT
    Friend listRateTable_MD
    Friend listRateTable_NJ


    Friend listVacationAndSickType
    Friend listStateDeposit
    ''' <summary>
    ''' Each name in a comma-separated declaration without As is a separate Object field.
    ''' </summary>
    Friend listMonth, listMonthAUX, listPRStdTaxesForOR
    Friend listEmployeesReport
    Friend listATFPayInformation
    Friend listATFDedductionInformation
    Friend listBox12_W3
    Friend listBox14_W2
    Friend listCopy_W2_Old, listCopy_W2_New, listCopy_W2_New_Year, listCopy_W2GU
    Friend list1099SpesialName
    Friend listStateNoIncome
    Friend listStateNoMinimumWageRequired


End Module
