Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.WindowsRuntime
Imports System.Security.Cryptography
Imports WELSANOR
Imports C1.C1Excel
Imports C1.C1Excel.XF
Imports C1.Win.C1FlexGrid
Imports Microsoft.SqlServer


Partial Module Module_Main

    Friend listRateTable_CT = New List(Of String)({"A", "B", "C", "D", "E", "F"})
    Friend listRateTable_MD = New List(Of String)({"Resident", "Nonresident"})
    Friend listRateTable_NJ = New List(Of String)({"A", "B", "C", "D", "E"})

    ' The accrual sets UpdateTableGridVacationAndSick lays out, by index.
    Friend listVacationAndSickType = New List(Of String)({"Vacation Time", "Paid Sick Leave", "Sick and Jury Duty"})
    Friend listStateDeposit = New List(Of String)({"State Withholding", "State Unemployment", "State Disability"})
    ''' <summary>
    ''' Each name in a comma-separated declaration without As is a separate Object field.
    ''' </summary>
    Friend listMonth = New List(Of String)({"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
    ' The months, then the four quarters.
    Friend listMonthAUX = New List(Of String)({"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December", "1st Quarter", "2nd Quarter", "3rd Quarter", "4th Quarter"})
    Friend listPRStdTaxesForOR
    Friend listEmployeesReport
    Friend listATFPayInformation
    Friend listATFDedductionInformation
    ' The box-12 codes that add into W-3 box 12a (deferred compensation).
    Friend listBox12_W3 = New List(Of String)({"D", "E", "F", "G", "H", "S", "Y", "AA", "BB", "EE"})
    Friend listBox14_W2
    ' The copies of Form W-2 (and W-2GU) the print offers, in the order of the form.
    Friend listCopy_W2_Old = New List(Of String)({"Copy A - For Social Security Administration", "Copy 1 - For State, City, or Local Tax Department", "Copy B - To Be Filed With Employee's FEDERAL Tax Return", "Copy C - For EMPLOYEE'S RECORDS", "Copy 2 - To Be Filed With Employee's State, City, or Local Income Tax Return", "Copy D - For Employer"})
    Friend listCopy_W2_New = listCopy_W2_Old
    Friend listCopy_W2_New_Year = listCopy_W2_Old
    Friend listCopy_W2GU = New List(Of String)({"Form GU Copy A", "Form GU Copy 1", "Form GU Copy B", "Form GU Copy C", "Form GU Copy 2", "Form GU Copy D"})
    Friend list1099SpesialName
    ' States with no tax on wages, and states with no minimum wage law of their own.
    Friend listStateNoIncome = New StateLocalTaxList({"AK", "FL", "NV", "NH", "SD", "TN", "TX", "WA", "WY"})
    Friend listStateNoMinimumWageRequired = New StateLocalTaxList({"AL", "LA", "MS", "SC", "TN"})


End Module
