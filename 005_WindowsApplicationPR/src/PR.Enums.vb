''' <summary>
''' Keys of the company table that RetrieveCompanyInfomation fills, in the order it adds them. They
''' are Integer constants, not an Enum, because the forms read the same table with plain numbers
''' (0 = federal ID, 1 = business name ...), and a boxed Enum key never equals a boxed Integer.
''' </summary>
Friend NotInheritable Class eNumCompanyInfoColumns
    Friend Const eFederalID As Integer = 0
    Friend Const eBusinessName As Integer = 1
    Friend Const eOwnerName As Integer = 2
    Friend Const eAddress1 As Integer = 3
    Friend Const eAddress2 As Integer = 4
    Friend Const eCity As Integer = 5
    Friend Const eState As Integer = 6
    Friend Const eZip As Integer = 7
    Friend Const ePhone As Integer = 8
    Friend Const eContactPerson As Integer = 9
    Friend Const eFax As Integer = 10
    Friend Const eEmail As Integer = 11
    Friend Const eSignerName As Integer = 12
    Friend Const eSignerTitle As Integer = 13
    Friend Const eSignerPhome As Integer = 14
End Class

''' <summary>
''' Keys of the table RetrieveVendorInfomation fills, in the order it adds them; PR_1099_NEC_21 reads
''' them as 0, 1, 2...
''' </summary>
Friend NotInheritable Class eNumVendorInfoColumns
    Friend Const eEmployeeId As Integer = 0
    Friend Const eBusinessName As Integer = 1
    Friend Const eFederalId As Integer = 2
    Friend Const eAddress1 As Integer = 3
    Friend Const eAddress2 As Integer = 4
    Friend Const eCity As Integer = 5
    Friend Const eState As Integer = 6
    Friend Const eZip As Integer = 7
    Friend Const ePhone As Integer = 8
    Friend Const eContactPerson As Integer = 9
    Friend Const eFax As Integer = 10
    Friend Const eEmail As Integer = 11
    Friend Const eContactPhone As Integer = 12
    Friend Const e019900Box As Integer = 13
End Class

''' <summary>
''' Keys of the preparer table (the 25 children of PR_Info.xml, 0 to 24) as PR_944_21 names them;
''' its twin PR_944_23 reads the same boxes with the numbers given here.
''' </summary>
Friend NotInheritable Class payApplyTo
    Friend Const ePayTo1 As Integer = 0
    Friend Const ePayTo3 As Integer = 2
    Friend Const ePayTo4 As Integer = 3
    Friend Const ePayTo6 As Integer = 5
    Friend Const ePayTo7 As Integer = 6
    Friend Const ePayTo8 As Integer = 7
    Friend Const ePayTo24 As Integer = 23
    Friend Const ePayTo25 As Integer = 24
    Friend Const ePayTo29 As Integer = 17
    Friend Const ePayTo30 As Integer = 18
    Friend Const ePayTo31 As Integer = 19
    Friend Const ePayTo33 As Integer = 20
    Friend Const ePayTo34 As Integer = 21
    Friend Const ePayTo35 As Integer = 22
End Class

''' <summary>
''' Preparer table keys as PR_943_25 names them, matched to the boxes its twins PR_943_21/23/24 fill.
''' </summary>
Friend NotInheritable Class PreparerInfoType
    Friend Const Preparer_SSN As Integer = 0
    Friend Const Preparer_PTIN As Integer = 2
    Friend Const Preparer_EIN As Integer = 3
    Friend Const Preparer_PhoneNo As Integer = 5
    Friend Const Preparer_Address As Integer = 7
    Friend Const Preparer_City As Integer = 23
    Friend Const Preparer_FirstName As Integer = 17
    Friend Const Preparer_LastName As Integer = 18
    Friend Const Preparer_MiddleName As Integer = 19
    Friend Const Preparer_EMail As Integer = 20
    Friend Const Preparer_FirmName As Integer = 21
    Friend Const Preparer_FirmFaxNo As Integer = 23
End Class

''' <summary>
''' Subject-wage table keys (GetSubjectWagesInformation) by 941 line, as PR_941_21 names them; the
''' other 941 forms read 0, 1, 3, 5 and 6 for the same lines.
''' </summary>
Friend NotInheritable Class SSE_Line
    Friend Const _1 As Integer = 0
    Friend Const _2 As Integer = 1
    Friend Const _4 As Integer = 3
    Friend Const _6 As Integer = 5
    Friend Const _7 As Integer = 6
End Class

''' <summary>The same subject-wage keys as PR_944_21 names them.</summary>
Friend NotInheritable Class PR_CalculationDataType
    Friend Const GrossWages As Integer = 0
    Friend Const SocialSecurityWages As Integer = 1
    Friend Const SocialSecurityTips As Integer = 3
    Friend Const MedicareWages As Integer = 5
    Friend Const MedicareAndTips As Integer = 6
End Class

''' <summary>Pay periods; callers compare their names (ToString) with the stored pay period text.</summary>
Friend Enum PayPeriodEnum
    Daily
    Weekly
    BiWeekly
    SemiMonthly
    BiMonthly
    Monthly
    SemiAnnually
    Annually
    Miscellaneous
End Enum

''' <summary>Grid columns of PR_NTGEntries' pre-tax grid (C1FlexGrid2: 0 description, 1 amount).</summary>
Friend NotInheritable Class PR_Id
    Friend NotInheritable Class Description
        Friend Const Index As Integer = 0
    End Class
    Friend NotInheritable Class Value
        Friend Const Index As Integer = 1
    End Class
End Class

''' <summary>Grid columns of PR_NTGEntries' wage grid (C1FlexGrid4: 0 pay type, 7 amount).</summary>
Friend NotInheritable Class WagePayType
    Friend NotInheritable Class PayType
        Friend Const Index As Integer = 0
    End Class
    Friend NotInheritable Class Value
        Friend Const Index As Integer = 7
    End Class
End Class

''' <summary>
''' Tax deposit kinds (PR_TaxInformation.IdDescription) that the G/L posting tells apart. The federal,
''' state withholding, unemployment and local kinds are the PR_TaxDepositTypeDefault descriptions;
''' the Montana retirement and insurance kinds have descriptions of their own after those.
''' </summary>
Friend Enum eItemDescriptionType
    FederalTax_IncomeTax = PR_TaxDepositTypeDefault._Federal_Tax
    FederalTax_EmployeeTax = PR_TaxDepositTypeDefault._FICA
    FederalTax_EmployerTax = PR_TaxDepositTypeDefault._Federal_Electronic_Deposit
    StateTax_FitWH = PR_TaxDepositTypeDefault._State_Withholding
    StateTax_UnEmployment_InsuranceTax = PR_TaxDepositTypeDefault._SUI
    StateTax_LocalTax = PR_TaxDepositTypeDefault._State_Local
    StateTax_MT_DeptLaborIndustry_MedicalWH = 41
    StateTax_Insurance_CompensationTax_MT = 42
    StateTax_Insurance_Compensation_Teacher_MT = 43
    StateTax_SILToInusrance_Compensationaion = 44
    StateTax_TRS_FirstInstitution = 45
    StateTax_TRW_SecondInstitution = 46
    StateTax_SRS_FirstInstitution = 53
    StateTax_SRS_SecondInstitution = 54
    StateTax_PERS_Retirement_FirstInstitution = 55
    StateTax_PERS_Retirement_SecondInstitution = 56
    StateTax_PERS_Firefighters_Retirement_FirstInstitution = 57
    StateTax_PERS_Firefighters_Retirement_SecondInstitution = 58
    StateTax_MPORS_PoliceOfficer_FirstInstitution = 59
    StateTax_MPORS_PoliceOfficer_SecondInstitution = 60
End Enum

''' <summary>
''' Posting codes (PR_ResAccountInfo.CodeID, a description ID) for each tax deposit kind above.
''' </summary>
Friend Enum enumGLPostID
    Federal_Taxation = PR_TaxDepositTypeDefault._Federal_Tax
    MT_FitWH_Taxation = eItemDescriptionType.StateTax_FitWH
    MT_UnEmployInsurance_Taxaiton = eItemDescriptionType.StateTax_UnEmployment_InsuranceTax
    Local_Tax = eItemDescriptionType.StateTax_LocalTax
    MT_MedicalWH_Taxation = eItemDescriptionType.StateTax_MT_DeptLaborIndustry_MedicalWH
    MT_Insurance_Compensation_Taxation = eItemDescriptionType.StateTax_Insurance_CompensationTax_MT
    MT_Insurance_Compensation_Teacher_Taxation = eItemDescriptionType.StateTax_Insurance_Compensation_Teacher_MT
    SILToInusrance_Compensationaion = eItemDescriptionType.StateTax_SILToInusrance_Compensationaion
    TRS_Taxation_FirstInstitution = eItemDescriptionType.StateTax_TRS_FirstInstitution
    TRS_Taxation_SecondInstitution = eItemDescriptionType.StateTax_TRW_SecondInstitution
    SRS_Taxation_FirstInstitution = eItemDescriptionType.StateTax_SRS_FirstInstitution
    SRS_Taxation_SecondInstitution = eItemDescriptionType.StateTax_SRS_SecondInstitution
    PERS_Retirement_Taxation_FirstInstitution = eItemDescriptionType.StateTax_PERS_Retirement_FirstInstitution
    PERS_Retirement_Taxation_SecondInstitution = eItemDescriptionType.StateTax_PERS_Retirement_SecondInstitution
    PERS_Firefighter_Retirement_Taxation_FirstInstitution = eItemDescriptionType.StateTax_PERS_Firefighters_Retirement_FirstInstitution
    PERS_Firefighter_Retirement_Taxation_SecondInstitution = eItemDescriptionType.StateTax_PERS_Firefighters_Retirement_SecondInstitution
    MPORS_PoliceOfficer_Taxation_FirstInstitution = eItemDescriptionType.StateTax_MPORS_PoliceOfficer_FirstInstitution
    MPORS_PoliceOfficer_Taxation_SecondInstitution = eItemDescriptionType.StateTax_MPORS_PoliceOfficer_SecondInstitution
End Enum

''' <summary>Department of the posting accounts (PR_ResAccountInfo.DepartmentID); 1 is the company.</summary>
Friend Enum eAccountGroup
    IncomeTax = 1
End Enum

''' <summary>Employee kinds of PR_EmployeeInfo.EmpType (1 = the company's own employees).</summary>
Friend Enum EEmployeeType
    EEmpInHouse = 1
End Enum

''' <summary>
''' Pay types whose hours also count for sick-leave accrual. The pay-type numbers are not known from
''' the code that reads them; they follow the default pay types of PR_PayTypeDefault.
''' </summary>
Friend Enum PayTypeEnum
    VacationUsed = 15
    SickUsed = 16
    StateVacation = 17
    StateLeave = 18
End Enum

''' <summary>Pre-tax deduction kinds (PR_PreTaxDeduction.TaxMethod) that have a yearly limit.</summary>
Friend Enum enumPreDeduction
    _401K = Module_TaxTables.PreTaxTypeLimit._401K
    _SimpleIRA = Module_TaxTables.PreTaxTypeLimit._SimpleIRA
End Enum

''' <summary>Columns of PR_W2Report's employee grid: 0 selected, 1 W-2 record ID.</summary>
Friend Enum PR_maingridColumns
    col_Sel = 0
    col_ID = 1
End Enum

' Positions (PR_StateTaxes.PosID) in a state's rates and limits table, as the state forms name
' them. Position 1 holds a state's unemployment rate and position 2 its taxable wage limit, as
' Module_PostToGL reads them; the other positions are named by one form each.
Friend Enum PR_StateTaxesType
    _SUI = 1
    _EmployerTaxRateTypeSUI = 1
    _EmployerTaxRateTypeUI = 1
    _EmployeeTaxRateTypeUI = 3
    _MaximumSUIRate = 4
    _InterestOnDeliquencyRate = 5
End Enum
Friend Enum PR_StateSetupType
    _SUILimit = 2
End Enum
Friend Enum PR_PRStateSetupType
    _EmployerMaxTaxableWage = 2
    _EmployeeMaxTaxableWage = 3
End Enum
Friend Enum PR_StateTaxes_Fields
    _SUITaxRate = 1
    _SpecialPayrollTaxRate = 3
    _WBFEmployerRate = 4
    _WBFEmployeeRate = 5
End Enum
Friend Enum PR_SUI_Tax
    _SUITaxRate = 1
    _SurchargeRate = 3
End Enum
Friend Enum PR_State_Setup
    _SUI_TaxableCapAmount = 2
End Enum
Friend Enum PR_StateTaxInfoMarried_Single
    _EmployerRates = 1
    _EmployeeRates = 3
End Enum
Friend Enum PR_Payroll_Taxes_Info_Index
    _SWUITax = 1
    _SWUITaxCap = 2
    _SETTTax = 3
    _SWHTax = 4
    _SWHTaxCap = 5
End Enum
Friend Enum State_Tax_Type
    State_DI_Rate = 3
    State_DEDUCT = 4
End Enum
Friend Enum FixedODTSetupListEnum
    SUIRate = 1
    SUIMaxWages = 2
End Enum
Friend Enum E_PRStateSetupInfo
    SUITaxableWage = 2
    RateAfterDecimal = 3
End Enum
Friend Enum PR_STATE_Info
    SetupUI = 1
    SetupWageCap = 2
End Enum
Friend Enum PR_StateSetupInfoType
    _NumberOfEmployees = 3
End Enum
Friend Enum PR_StateInfoType
    _ExemptionFromWages = 3
End Enum
Friend Enum StateSetupItems
    _EmployerRateConstructionEquipment = 3
End Enum
Friend Enum StateTaxesInfo
    _StateSUI = 1
End Enum
Friend Enum SetupStateTaxRate
    _AnnualUpper = 2
End Enum
Friend Enum enumStateSetupInfo
    TaxWage = 2
End Enum
Friend NotInheritable Class PR_State
    Friend Const SUI_RATE As Integer = 1
    Friend Const OverTimeRate As Integer = 3
    Friend Enum StateSetupInfo
        _SUI_Rate = 1
        _Maximum_Contribution_Base = 2
    End Enum
End Class

' Check kinds of Main_CheckRegister.CheckType: 2 a payroll check, 3 a tax deposit.
Friend Enum CheckTypeEnum
    Wages = 2
    TaxDeposit = 3
End Enum
Friend Enum ePayrollType
    eDeduction = CheckTypeEnum.Wages
End Enum

' Employee kinds of PR_EmployeeInfo.EmpType beyond PR_EmployeeType.
Friend Enum EmploymentTypeList
    Officer_Employee = 4
End Enum

' Groups of PR_Descriptions.CodeID: 1 pay types, 2 deductions, 3 tax deposit kinds.
Friend Enum EnumDescription
    PayType = 1
    Deduction = 2
    TaxDeposit = 3
End Enum

' Reports of the setup lists: the report viewer lays out the list the screen hands over.
Friend Enum ReportIndex
    _PayType = 110
    _PreTaxDeduction = 111
    _MiscDeduction = 112
    _EmployeeListing = 113
    _TaxDepositPayee = 114
End Enum

' The Oregon quarterly report's position of the maximum unemployment contribution rate.
Friend Enum PR_SetUp_Fields
    _MaximumSUIContributionRate = 3
End Enum

' Report indexes of the report viewer for the screens that name them.
Friend Enum enumReportDescriptions
    VacationSickReport = 116
End Enum
