' Shared state read and written by forms throughout the program: payroll rates and limits, the
' working year and quarter, database and image paths, customer and company identifiers, report
' selections and setup defaults. It also holds small helpers that turn font keys and state codes
' into text.
Imports C1.Win.C1Input
Imports C1.Win.C1Command

Module Utility
    Friend g_strMainDefaultAmeVersion As String = "QUAROTRA SOFTWARE"
    Friend g_UserID As Long = 0
    Friend g_YearNumericBoxMaximum As Long = 0
    Friend g_YearNumericBoxMinimum As Long = 2021
    Friend g_DefaultVersion As Decimal = 3.0
    Friend g_NewVersion As Decimal = 3.3

    Friend g_dblLimitSingleEmployeeForW_2 As Decimal = 12500.0
    Friend g_dblLimitMarriedEmployeeForW_2 As Decimal = 25000.0
    'FICA - Social Security, OASDI, OASDHI
    Friend g_dblRateSS As Decimal = 0.124
    Friend g_dblRateMed As Decimal = 0.029
    Friend g_dblRateAddHiMed As Decimal = 0.009
    ''' <summary>
    ''' Rates are fractions, so 0.062 is 6.2 percent. The employee and employer shares of 0.062 each
    ''' sum to g_dblRateSS of 0.124. The employee Medicare share of 0.0145 is half of g_dblRateMed
    ''' of 0.029.
    ''' </summary>
    Friend g_dblRateEmployeeSS As Decimal = 0.062
    Friend g_dblRateEmployerSS As Decimal = 0.062
    Friend g_dblRateEmployeeMed As Decimal = 0.0145
    Friend g_dblRateFUTA As Decimal = 0.006

    '943
    Friend g_dblAmount943LimitBox_11 As Decimal = 2500
    Friend g_dblAmount940LimitBox_12 As Decimal = 500

    '940
    Friend g_dblMaxAmount940Limit As Decimal = 7000
    Friend g_dblMA_YTD_FICA_Limit As Decimal = 2000
    ''' <summary>
    ''' No initializer, so the year and quarter start at 0 until assigned.
    ''' </summary>
    Friend g_Year As Integer
    Friend g_Quarter As Integer
    Friend g_ProgramVisualStyle As Integer = 0
    Friend g_strConnectionString As String = Nothing
    Friend g_strDatabasePath As String = Nothing
    Friend g_strPayrollImagePath As String = Nothing

    Friend g_strCustomerID As String = Nothing
    Friend g_strCustomerStates As String = Nothing
    ''' <summary>
    ''' Assigning Nothing to a Date gives Date.MinValue, not a null value.
    ''' </summary>
    Friend g_datCustomerExpDate As Date = Nothing
    Friend g_strMyCompanyID As String = Nothing
    Friend g_strMyCompanyName As String = Nothing
    Friend g_strCustomerModules As String = Nothing
    
    Friend g_ReportIndex As Int32

    Friend g_strReportParameters As String
    Friend g_strEmployeeID As String
    Friend g_strState As String
    Friend g_blnDefaultAdobeReader As Boolean = False

    'Program_Setup
    Friend g_blnDefaultUseFederalMinWage_Setup As Boolean = False
    Friend g_blnDefaultAutoNumberingOfEmployees_Setup As Boolean = False
    Friend g_blnDefaultCheckForDuplicateSSN_Setup As Boolean = False
    Friend g_blnDefaultInclude1099EmployeesOnPayrollReports_Setup As Boolean = False
    Friend g_blnDefaultPrintVacationAndSickTimeOnChecks_Setup As Boolean = False
    Friend g_blnDefaultCheckForDuplicateCheckNumber_Setup As Boolean = False
    Friend g_blnDefaultPrintCheckAmountWithDollarSign_Setup As Boolean = False
    Friend g_blnDefaultUseDateOfHiredForCalculationVacAndSickTime_Setup As Boolean = False
    Friend g_blnDefaultUseCompanyPreparerInformationForSigner_Setup As Boolean = False
    Friend g_intDefaultCheckingAccount_Setup As Integer = 0
    ''' <summary>
    ''' Unlike the other integer defaults, this one starts at -1 rather than 0.
    ''' </summary>
    Friend g_intDefaultIndexState_Setup As Integer = -1


    Friend g_intDefaultPrintOwnerNameFirst_Setup As Integer = 0
    Friend g_blnDefaultPrintDirectlyToPrinter_Setup As Boolean = False

    Friend g_blnDefaultDirectDepositCheckFormat_Setup As Boolean = False
    Friend g_SelectedForm As String = Nothing

    Friend g_1099MiscID As String

    Friend Const g_intOne As Integer = 1
    Friend Const g_intTwo As Integer = 2
    ' Font names and a report font look-up whose texts are not known: each holds or returns its key.
    Friend Const FontName As String = "FontName"
    Friend Const g_ConfigMSGFONT As String = "g_ConfigMSGFONT"
    ''' <summary>
    ''' Returns only the key's decimal text, so key 3 gives "3".
    ''' </summary>
    Friend Function C1Font_StringFormat_Get(ByVal key As Integer) As String
        Return key.ToString
    End Function
    Friend Enum ReportListEnum
        ''' <summary>
        ''' An explicit value, so converting this member to an integer gives 115 rather than 0.
        ''' </summary>
        PR_EmployerAnnualReport = 115
    End Enum
    Friend Enum StateCode
        _CA
    End Enum
    Friend Function GetStateCodes(ByVal code As StateCode) As String
        ' TrimStart removes every leading underscore, so StateCode._CA yields "CA".
        Return code.ToString.TrimStart("_"c)
    End Function
End Module
