' Names that stand for text in the code: the texts of fonts, captions, messages, SQL pieces and
' file names that the names replaced are not known, so each name holds its own key as text.
' Names whose value the name itself states (separators, formats, state names, flags) hold it.
Partial Module HiddenNames
    ''' <summary>
    ''' Every font-name key from here on evaluates to its own identifier, and no two identifiers
    ''' match. So each one compares unequal to all the others. Handing one to a Font constructor
    ''' passes that identifier as the family name.
    ''' </summary>
    Friend Const gFont_Name As String = "gFont_Name"
    Friend Const mFontName As String = "mFontName"
    Friend Const g_FontName As String = "g_FontName"
    Friend Const gs_FontName As String = "gs_FontName"
    Friend Const g_ChineseFont As String = "g_ChineseFont"
    Friend Const g_chrFont_English As String = "g_chrFont_English"
    Friend Const TextFontName As String = "TextFontName"
    Friend Const mg_A30Font As String = "mg_A30Font"
    Friend Const MyMonthEn As String = "MyMonthEn"
    Friend Const RM_Def_Arabic As String = "RM_Def_Arabic"
    Friend Const FontM As String = "FontM"
    Friend Const MSGDefaultFont As String = "MSGDefaultFont"
    Friend Const g_pfn As String = "g_pfn"
    Friend Const g_ProgFont As String = "g_ProgFont"
    Friend Const gs_RegularFontName As String = "gs_RegularFontName"
    Friend Const SysFont As String = "SysFont"
    Friend Const PRINT_FONT As String = "PRINT_FONT"
    Friend Const gc_strFontName As String = "gc_strFontName"
    Friend Const gc_PrintFont_Main As String = "gc_PrintFont_Main"
    Friend Const Font_VNI_Times As String = "Font_VNI_Times"
    Friend Const g_Report_Font_Arial As String = "g_Report_Font_Arial"
    Friend Const PRINT_NAME As String = "PRINT_NAME"
    Friend Const fontPrint As String = "fontPrint"
    ''' <summary>
    ''' PayrollApp1 through PayrollApp42 are all declared, with PayrollApp17 listed first.
    ''' Declaration order has no effect on constants, so the keys can be reordered freely. A
    ''' reference to a number above 42 does not compile.
    ''' </summary>
    Friend Const PayrollApp17 As String = "PayrollApp17"
    Friend Const PayrollApp1 As String = "PayrollApp1"
    Friend Const PayrollApp2 As String = "PayrollApp2"
    Friend Const PayrollApp3 As String = "PayrollApp3"
    Friend Const PayrollApp4 As String = "PayrollApp4"
    Friend Const PayrollApp5 As String = "PayrollApp5"
    Friend Const PayrollApp6 As String = "PayrollApp6"
    Friend Const PayrollApp7 As String = "PayrollApp7"
    Friend Const PayrollApp8 As String = "PayrollApp8"
    Friend Const PayrollApp9 As String = "PayrollApp9"
    Friend Const PayrollApp10 As String = "PayrollApp10"
    Friend Const PayrollApp11 As String = "PayrollApp11"
    Friend Const PayrollApp12 As String = "PayrollApp12"
    Friend Const PayrollApp13 As String = "PayrollApp13"
    Friend Const PayrollApp14 As String = "PayrollApp14"
    Friend Const PayrollApp15 As String = "PayrollApp15"
    Friend Const PayrollApp16 As String = "PayrollApp16"
    Friend Const PayrollApp18 As String = "PayrollApp18"
    Friend Const PayrollApp19 As String = "PayrollApp19"
    Friend Const PayrollApp20 As String = "PayrollApp20"
    Friend Const PayrollApp21 As String = "PayrollApp21"
    Friend Const PayrollApp22 As String = "PayrollApp22"
    Friend Const PayrollApp23 As String = "PayrollApp23"
    Friend Const PayrollApp24 As String = "PayrollApp24"
    Friend Const PayrollApp25 As String = "PayrollApp25"
    Friend Const PayrollApp26 As String = "PayrollApp26"
    Friend Const PayrollApp27 As String = "PayrollApp27"
    Friend Const PayrollApp28 As String = "PayrollApp28"
    Friend Const PayrollApp29 As String = "PayrollApp29"
    Friend Const PayrollApp30 As String = "PayrollApp30"
    Friend Const PayrollApp31 As String = "PayrollApp31"
    Friend Const PayrollApp32 As String = "PayrollApp32"
    Friend Const PayrollApp33 As String = "PayrollApp33"
    Friend Const PayrollApp34 As String = "PayrollApp34"
    Friend Const PayrollApp35 As String = "PayrollApp35"
    Friend Const PayrollApp36 As String = "PayrollApp36"
    Friend Const PayrollApp37 As String = "PayrollApp37"
    Friend Const PayrollApp38 As String = "PayrollApp38"
    Friend Const PayrollApp39 As String = "PayrollApp39"
    Friend Const PayrollApp40 As String = "PayrollApp40"
    Friend Const PayrollApp41 As String = "PayrollApp41"
    Friend Const PayrollApp42 As String = "PayrollApp42"
    ''' <summary>
    ''' All four checkbox keys are "X", the same text as String_X, gc_Check and
    ''' Constants.CHECKED_SYMBOL. A caption tested against any one of them gives the same result as
    ''' testing against any other.
    ''' </summary>
    Friend Const CheckBox1_1 As String = "X"
    Friend Const CheckBox1_2 As String = "X"
    Friend Const CheckBox1_3 As String = "X"
    Friend Const CheckBox1_4 As String = "X"
    Friend Const FONT_8 As String = "FONT_8"
    Friend Const CR_FONT_TAHOMA As String = "CR_FONT_TAHOMA"
    Friend Const p_f_941_font_general As String = "p_f_941_font_general"
    Friend Const p_f_941_font_eye_general As String = "p_f_941_font_eye_general"
    ''' <summary>
    ''' Each tax field key is its own distinct identifier. A Select Case or dictionary keyed on
    ''' these constants therefore keeps every case separate. Two keys collide only if someone gives
    ''' them the same text.
    ''' </summary>
    Friend Const constSSNWage As String = "constSSNWage"
    Friend Const constFICASS As String = "constFICASS"
    Friend Const constFICAMediCare As String = "constFICAMediCare"
    Friend Const constHIMedWage As String = "constHIMedWage"
    Friend Const constSSN As String = "constSSN"
    Friend Const constMediCARE As String = "constMediCARE"
    Friend Const constMediCAREToSS As String = "constMediCAREToSS"
    Friend Const constEarningsCodeId As String = "constEarningsCodeId"
    Friend Const constJobNo As String = "constJobNo"
    Friend Const constDatePaid As String = "constDatePaid"
    Friend Const constIsAssignment As String = "constIsAssignment"
    Friend Const constHIMed As String = "constHIMed"
    Friend Const constEarningsType As String = "constEarningsType"
    Friend Const constEmployeeId As String = "constEmployeeId"
    Friend Const constDepartmentId As String = "constDepartmentId"
    Friend Const constSSNWorkDate As String = "constSSNWorkDate"
    ''' <summary>
    ''' The field-name keys follow the same rule: the text equals the constant's name. Renaming a
    ''' constant without also changing its text leaves the old name as the value.
    ''' </summary>
    Friend Const FIELD_NAME_MONTHNUM As String = "FIELD_NAME_MONTHNUM"
    Friend Const FIELD_NAME_EMPLOYEEID As String = "FIELD_NAME_EMPLOYEEID"
    Friend Const FIELD_NAME_WORKSTATUSINCLUDEZEROPAY As String = "FIELD_NAME_WORKSTATUSINCLUDEZEROPAY"
    Friend Const FIELD_NAME_EMPLOYEESTATUS As String = "FIELD_NAME_EMPLOYEESTATUS"
    Friend Const FIELD_NAME_WORKSTATUSINCLUDE As String = "FIELD_NAME_WORKSTATUSINCLUDE"
    Friend Const FIELD_NAME_SELECTEDEMPLOYEESTATUSACTIVE As String = "FIELD_NAME_SELECTEDEMPLOYEESTATUSACTIVE"
    Friend Const FIELD_SUBJECTEEARE_STATE As String = "FIELD_SUBJECTEEARE_STATE"
    Friend Const FIELD_NAME_STATUSEFFECTIVEDATESORT As String = "FIELD_NAME_STATUSEFFECTIVEDATESORT"
    Friend Const FIELD_NAME_MEETLOCALREGION As String = "FIELD_NAME_MEETLOCALREGION"
    Friend Const FIELD_NAME_WORKINGSTATUSINCLUDEID As String = "FIELD_NAME_WORKINGSTATUSINCLUDEID"
    Friend Const FIELD_NAME_MEETSTATERULE As String = "FIELD_NAME_MEETSTATERULE"
    Friend Const FIELD_NAME_SELECTEDEMPLOYEESTATUS As String = "FIELD_NAME_SELECTEDEMPLOYEESTATUS"
    Friend Const FIELD_NAME_STATUSEFFECTIVEDATE As String = "FIELD_NAME_STATUSEFFECTIVEDATE"
    ''' <summary>
    ''' When these SQL keys are concatenated into a statement, the identifier text appears verbatim
    ''' at that position. Each numbered variant (2, _206, _222, _224, _232) is a separate key, not a
    ''' suffix appended to a base key.
    ''' </summary>
    Friend Const strSelect_HB210Data As String = "strSelect_HB210Data"
    Friend Const strSelect_HB210Data2 As String = "strSelect_HB210Data2"
    Friend Const strTable_Paycheck_EmployerEIN As String = "strTable_Paycheck_EmployerEIN"
    Friend Const strSelect_GetOfficeNumber As String = "strSelect_GetOfficeNumber"
    Friend Const strSelect_GetOfficeNumber2 As String = "strSelect_GetOfficeNumber2"
    Friend Const strLocation_Employee_Office As String = "strLocation_Employee_Office"
    Friend Const strSelect_EarnTaxData As String = "strSelect_EarnTaxData"
    Friend Const strTable_EarningsCode As String = "strTable_EarningsCode"
    Friend Const strSelect_EarnJobsTaxData As String = "strSelect_EarnJobsTaxData"
    Friend Const strTable_EarningsCodeJobsTax As String = "strTable_EarningsCodeJobsTax"
    Friend Const strSelect_EmployeeTaxData As String = "strSelect_EmployeeTaxData"
    Friend Const strSelect_EmployeeTaxData_232 As String = "strSelect_EmployeeTaxData_232"
    Friend Const strTable_Employee_Upper As String = "strTable_Employee_Upper"
    Friend Const strSelect_EarnJobTaxData As String = "strSelect_EarnJobTaxData"
    Friend Const strSelect_EmployeeTaxData_206 As String = "strSelect_EmployeeTaxData_206"
    Friend Const strSelect_EarnJobTaxData_222 As String = "strSelect_EarnJobTaxData_222"
    Friend Const strSelect_EarnJobTaxData_224 As String = "strSelect_EarnJobTaxData_224"
    ''' <summary>
    ''' The table-name keys are uppercase identifiers with digits inside them. Each holds exactly
    ''' its own name.
    ''' </summary>
    Friend Const TABLE_NAME_PRDB_OHD9244_EMPLOYEEECOMPANY As String = "TABLE_NAME_PRDB_OHD9244_EMPLOYEEECOMPANY"
    Friend Const TABLE_NAME_CALCULATEDETAILREPORTS2016 As String = "TABLE_NAME_CALCULATEDETAILREPORTS2016"
    Friend Const TABLE_NAME_PRMSTRSUI9019_STATESSUBJECTWAGES As String = "TABLE_NAME_PRMSTRSUI9019_STATESSUBJECTWAGES"
    Friend Const TABLE_NAME_WORKINGSTATUSHISTORY As String = "TABLE_NAME_WORKINGSTATUSHISTORY"
    Friend Const TABLE_NAME_EMPLOYEEZEROPAY As String = "TABLE_NAME_EMPLOYEEZEROPAY"
    ''' <summary>
    ''' Only the numbers 001, 002, 019, 022, 023 and 031 through 035 exist. Referring to any other
    ''' sql_ number is a compile error, not a runtime lookup miss.
    ''' </summary>
    Friend Const sql_001 As String = "sql_001"
    Friend Const sql_002 As String = "sql_002"
    Friend Const sql_019 As String = "sql_019"
    Friend Const sql_022 As String = "sql_022"
    Friend Const sql_023 As String = "sql_023"
    Friend Const sql_031 As String = "sql_031"
    Friend Const sql_032 As String = "sql_032"
    Friend Const sql_033 As String = "sql_033"
    Friend Const sql_034 As String = "sql_034"
    Friend Const sql_035 As String = "sql_035"
    ''' <summary>
    ''' The g_tbl keys are module-level. Forms reach them without qualification because HiddenNames
    ''' is a module.
    ''' </summary>
    Friend Const g_tblEmployerPayroll As String = "g_tblEmployerPayroll"
    Friend Const g_tblEmployeesPayrollTax As String = "g_tblEmployeesPayrollTax"
    Friend Const g_tblEmployers As String = "g_tblEmployers"
    Friend Const g_tblLastEIN As String = "g_tblLastEIN"
    Friend Const g_tblPayments As String = "g_tblPayments"
    Friend Const SQL_PAYROLL_SELECTION_TABLE As String = "SQL_PAYROLL_SELECTION_TABLE"
    Friend Const SQL_WAGES_SELECTION_TABLE As String = "SQL_WAGES_SELECTION_TABLE"
    Friend Const SQL_SS_TABLE As String = "SQL_SS_TABLE"
    Friend Const SQL_MAX_TABLE As String = "SQL_MAX_TABLE"
    Friend Const SQL_PREV_MAX_TABLE As String = "SQL_PREV_MAX_TABLE"
    ''' <summary>
    ''' These uppercase keys hold their own names. EMPLOYEES, VENDORS, LABOR and SUBCO are four
    ''' distinct values.
    ''' </summary>
    Friend Const COMPANY_NAME As String = "COMPANY_NAME"
    Friend Const EMPLOYEES As String = "EMPLOYEES"
    Friend Const VENDORS As String = "VENDORS"
    Friend Const LABOR As String = "LABOR"
    Friend Const SUBCO As String = "SUBCO"
    Friend Const PAYROLL_ENTRIES As String = "PAYROLL_ENTRIES"
    Friend Const PAYROLL_TAX_ENTRIES As String = "PAYROLL_TAX_ENTRIES"
    ''' <summary>
    ''' The three tax table node keys differ only in their numeric suffix, so each still compares
    ''' unequal to the others.
    ''' </summary>
    Friend Const strTaxTableNodeName As String = "strTaxTableNodeName"
    Friend Const strTaxTableNodeName2 As String = "strTaxTableNodeName2"
    Friend Const strTaxTableNodeName3 As String = "strTaxTableNodeName3"
    ''' <summary>
    ''' These L-prefixed keys sit in the module and are reachable unqualified. The short L0 to L50
    ''' keys live in LangTable and need the LangTable prefix, so the two sets never clash.
    ''' </summary>
    Friend Const L024049 As String = "L024049"
    Friend Const L000939 As String = "L000939"
    Friend Const L024061 As String = "L024061"
    Friend Const L024062 As String = "L024062"
    Friend Const L024063 As String = "L024063"
    Friend Const L024064 As String = "L024064"
    Friend Const L024065 As String = "L024065"
    Friend Const L000482 As String = "L000482"
    Friend Const L1000 As String = "L1000"
    ''' <summary>
    ''' The six W-2 format keys are separate texts. Code that picks a layout by comparing against
    ''' them matches at most one.
    ''' </summary>
    Friend Const frmtW2 As String = "frmtW2"
    Friend Const frmtW2_BC As String = "frmtW2_BC"
    Friend Const frmtW2_3UP As String = "frmtW2_3UP"
    Friend Const frmtW2_4UP As String = "frmtW2_4UP"
    Friend Const frmtW2_N As String = "frmtW2_N"
    Friend Const frmtW2_I As String = "frmtW2_I"
    ''' <summary>
    ''' The message keys are passed to message look-ups. Those look-ups, in KeyText and
    ''' bvq_Language, hand the key back unchanged.
    ''' </summary>
    Friend Const msg_employee_w2_edit As String = "msg_employee_w2_edit"
    Friend Const msg_generate_new_w2 As String = "msg_generate_new_w2"
    Friend Const msg_processed_prompt As String = "msg_processed_prompt"
    ''' <summary>
    ''' The file and path keys are joined with folder paths by string concatenation. None of them
    ''' starts with a separator except g_strACHFileName.
    ''' </summary>
    Friend Const g_ConfigurationEXT As String = "g_ConfigurationEXT"
    Friend Const xmlFilePayrollH As String = "xmlFilePayrollH"
    Friend Const xmlPayrollHD As String = "xmlPayrollHD"
    Friend Const FilePR_Name As String = "FilePR_Name"
    Friend Const CONST_SCREEN_PR_INFO_XML As String = "CONST_SCREEN_PR_INFO_XML"
    Friend Const FILE_940_PDF As String = "FILE_940_PDF"
    Friend Const FILE_PNIN As String = "FILE_PNIN"
    Friend Const FULL_PATH As String = "FULL_PATH"
    ' Put after the desktop folder's path, so it starts with the separator.
    Friend Const g_strACHFileName As String = "\g_strACHFileName"
    Friend Const g_strAppendFilename As String = "g_strAppendFilename"
    Friend Const gstrFDR_DATA_GATHERER_SAMPLES_FOLDER As String = "gstrFDR_DATA_GATHERER_SAMPLES_FOLDER"
    Friend Const g_TemplateRep As String = "g_TemplateRep"
    Friend Const g_TemplatePDF As String = "g_TemplatePDF"
    Friend Const ReportPDFFolder As String = "ReportPDFFolder"
    Friend Const ReportPDFFilename3 As String = "ReportPDFFilename3"
    Friend Const VI_FileName_Extension As String = "VI_FileName_Extension"
    Friend Const gc_DatabaseFilewithExtension As String = "gc_DatabaseFilewithExtension"
    Friend Const gc_strAMESFXML As String = "gc_strAMESFXML"
    Friend Const gc_strExtremeXML As String = "gc_strExtremeXML"
    Friend Const gc_strSecondaryFilePath As String = "gc_strSecondaryFilePath"
    Friend Const gc_strPayrollData As String = "gc_strPayrollData"
    Friend Const gc_strETSD As String = "gc_strETSD"
    Friend Const g_DataBaseName As String = "g_DataBaseName"
    Friend Const gstrAppPath As String = "gstrAppPath"
    ''' <summary>
    ''' The state and federal form keys hold their identifiers, digits and year suffixes included.
    ''' </summary>
    Friend Const strCA_MinimumWageStatement As String = "strCA_MinimumWageStatement"
    Friend Const strCA_ProRecords23 As String = "strCA_ProRecords23"
    Friend Const strCA_MultiTenantResidentialRent As String = "strCA_MultiTenantResidentialRent"
    Friend Const strIL_Schedule_P_27 As String = "strIL_Schedule_P_27"
    Friend Const strMO_C_3364 As String = "strMO_C_3364"
    Friend Const strMD_MW508_25 As String = "strMD_MW508_25"
    Friend Const strNC_MC_63 As String = "strNC_MC_63"
    Friend Const strForm_W2_2025 As String = "strForm_W2_2025"
    Friend Const strW3SS_2025_PR As String = "strW3SS_2025_PR"
    ''' <summary>
    ''' The error and message keys in this block are distinct texts. Any of them used as a dialog
    ''' message shows that identifier.
    ''' </summary>
    Friend Const STR_ERROR As String = "STR_ERROR"
    Friend Const SET_941_MSG_6 As String = "SET_941_MSG_6"
    Friend Const CONST_ErrorWhenRetrivingInfo As String = "CONST_ErrorWhenRetrivingInfo"
    Friend Const MSGFileE003 As String = "MSGFileE003"
    Friend Const MSG0058 As String = "MSG0058"
    Friend Const MSG0226 As String = "MSG0226"
    Friend Const MSG0258 As String = "MSG0258"
    Friend Const MSG001 As String = "MSG001"
    Friend Const MSG003 As String = "MSG003"
    Friend Const MSG_055 As String = "MSG_055"
    Friend Const MSG_PRINT_1 As String = "MSG_PRINT_1"
    Friend Const MSGKeyError As String = "MSGKeyError"
    Friend Const _MSG138 As String = "_MSG138"
    Friend Const _MSG105 As String = "_MSG105"
    Friend Const SHOWMESSAGE12 As String = "SHOWMESSAGE12"
    Friend Const TEXT_061_MESSAGE As String = "TEXT_061_MESSAGE"
    Friend Const gc_strPrintFailed As String = "gc_strPrintFailed"
    Friend Const gc_strCreateFile As String = "gc_strCreateFile"
    Friend Const g_pdf_ErrorMsg As String = "g_pdf_ErrorMsg"
    Friend Const gstr_MSG_Abnormal_Ending As String = "gstr_MSG_Abnormal_Ending"
    Friend Const g_ComfirmMsgString1 As String = "g_ComfirmMsgString1"
    Friend Const g_ComfirmMsgString2 As String = "g_ComfirmMsgString2"
    ''' <summary>
    ''' The button caption keys show their own names on the buttons they label.
    ''' </summary>
    Friend Const gs_ButtonCancel As String = "gs_ButtonCancel"
    Friend Const gs_ButtonPrint As String = "gs_ButtonPrint"
    Friend Const ReferText As String = "ReferText"
    Friend Const REPORT_RPT_NAME_PRE_944FY20 As String = "REPORT_RPT_NAME_PRE_944FY20"
    Friend Const FORM_STR_941 As String = "FORM_STR_941"
    Friend Const STR_MEDIATYPE_SYMBOL As String = "STR_MEDIATYPE_SYMBOL"
    ''' <summary>
    ''' A compile-time Integer taken from the underlying value of the PR_EmployeeType._943 member.
    ''' If that enum member's value changes, this constant changes with it at the next build.
    ''' </summary>
    Friend Const SUBJECT_941_S As Integer = PR_EmployeeType._943
    Friend Const rptError As String = "rptError"
    Friend Const rptErrorPrintReport As String = "rptErrorPrintReport"
    ''' <summary>
    ''' gstrWorkersCompensation and gstrWorkCompensation are different texts despite their similar
    ''' names. A comparison against one never matches the other.
    ''' </summary>
    Friend Const gstrSSTax As String = "gstrSSTax"
    Friend Const gstrFUTA As String = "gstrFUTA"
    Friend Const gstrSUTA As String = "gstrSUTA"
    Friend Const gstrthru As String = "gstrthru"
    Friend Const gstrWorkersCompensation As String = "gstrWorkersCompensation"
    Friend Const gstrWorkCompensation As String = "gstrWorkCompensation"
    ''' <summary>
    ''' The checked and unchecked keys differ, so a stored value can match at most one of them.
    ''' </summary>
    Friend Const gc_SecondaryCheckedValue As String = "gc_SecondaryCheckedValue"
    Friend Const gc_SecondaryUncheckValue As String = "gc_SecondaryUncheckValue"
    ''' <summary>
    ''' Unlike its neighbours, this holds a real state name, so it can match a state name read from
    ''' data.
    ''' </summary>
    Friend Const gc_scrCAName As String = "California"
    ''' <summary>
    ''' The form line keys, including the rate keys, each hold their own identifier.
    ''' </summary>
    Friend Const gc_strLine6 As String = "gc_strLine6"
    Friend Const gc_strLine6a As String = "gc_strLine6a"
    Friend Const gc_strLine7c As String = "gc_strLine7c"
    Friend Const gc_strLineA14a As String = "gc_strLineA14a"
    Friend Const gc_strLineA14aRate As String = "gc_strLineA14aRate"
    Friend Const gc_strLine14b As String = "gc_strLine14b"
    Friend Const gc_strLine14d As String = "gc_strLine14d"
    Friend Const gc_strLineA14bRate As String = "gc_strLineA14bRate"
    Friend Const gc_strLine14c As String = "gc_strLine14c"
    Friend Const gc_strLineA14cRate As String = "gc_strLineA14cRate"
    Friend Const gc_strLine15 As String = "gc_strLine15"
    Friend Const gc_strLine15c As String = "gc_strLine15c"
    Friend Const gc_strLine17 As String = "gc_strLine17"
    Friend Const gc_strLine18 As String = "gc_strLine18"
    Friend Const gc_strLine20 As String = "gc_strLine20"
    Friend Const gc_strLine21 As String = "gc_strLine21"
    Friend Const gc_strLineA8a As String = "gc_strLineA8a"
    Friend Const gc_strLineA8b As String = "gc_strLineA8b"
    ''' <summary>
    ''' The five form-type keys are all distinct. String_941 is not a prefix match for the others,
    ''' because comparisons are on whole strings.
    ''' </summary>
    Friend Const String_941 As String = "String_941"
    Friend Const String_941X As String = "String_941X"
    Friend Const String_941R As String = "String_941R"
    Friend Const String_CT1 As String = "String_CT1"
    Friend Const String_941SS As String = "String_941SS"
    Friend Const strLanguage As String = "strLanguage"
    Friend Const cnOhioAccount As String = "cnOhioAccount"
    Friend Const SBD_CONSTANTS_FLORIDA_CONTRACTOR As String = "SBD_CONSTANTS_FLORIDA_CONTRACTOR"
    Friend Const g_strCurrentCompanyENTITY As String = "g_strCurrentCompanyENTITY"
    Friend Const xmlDepositorVal2017 As String = "xmlDepositorVal2017"
    Friend Const LC_STATE_COLORADO_DISABILITY As String = "LC_STATE_COLORADO_DISABILITY"
    Friend Const LC_STATE_COLORADO_C1 As String = "LC_STATE_COLORADO_C1"
    Friend Const IHSPayament As String = "IHSPayament"
    Friend Const NormalPayment As String = "NormalPayment"
    Friend Const StateTaxPayment As String = "StateTaxPayment"
    Friend Const StateName1 As String = "StateName1"
    Friend Const StateName5 As String = "StateName5"
    Friend Const StateName6 As String = "StateName6"
    Friend Const NTGAdditionalState1 As String = "NTGAdditionalState1"
    ''' <summary>
    ''' Each paid-leave key names one state and programme. All six are distinct texts.
    ''' </summary>
    Friend Const g_str_NY_PFL As String = "g_str_NY_PFL"
    Friend Const g_str_NJ_PFL As String = "g_str_NJ_PFL"
    Friend Const g_str_NJ_FLI As String = "g_str_NJ_FLI"
    Friend Const g_str_CT_PFML As String = "g_str_CT_PFML"
    Friend Const g_str_ME_PFML As String = "g_str_ME_PFML"
    Friend Const g_str_CO_PFML As String = "g_str_CO_PFML"
    ''' <summary>
    ''' The employer-paid, employee-paid and total rate keys are texts, not numbers. Arithmetic on
    ''' them needs a conversion, and that conversion would fail on these values.
    ''' </summary>
    Friend Const csEmployerPaid As String = "csEmployerPaid"
    Friend Const csTotalFMLRate As String = "csTotalFMLRate"
    Friend Const csEmployeePaid As String = "csEmployeePaid"
    Friend Const eVGQMKQ As String = "eVGQMKQ"
    Friend Const emDe3 As String = "emDe3"
    Friend Const emozA0x As String = "emozA0x"
    Friend Const emX9ThM As String = "emX9ThM"
    Friend Const ek1Txg1 As String = "ek1Txg1"
    Friend Const PR_W2Information_strFields As String = "PR_W2Information_strFields"
    Friend Const EWENT As String = "EWENT"
    Friend Const _For As String = "_For"
    ''' <summary>
    ''' The comma has no trailing space, unlike Constants.cComma, which is ", ". Joining "a", COMMA,
    ''' "b" gives "a,b".
    ''' </summary>
    Friend Const COMMA As String = ","
    Friend Const String_EMPYT As String = ""
    Friend Const String_X As String = "X"
    ''' <summary>
    ''' String_TAB, Gstr_TAB and AME_Constants.g_cTab are each a single tab character, so splitting
    ''' on any of them gives identical pieces.
    ''' </summary>
    Friend Const String_TAB As String = vbTab
    Friend Const Gstr_TAB As String = vbTab
    ''' <summary>
    ''' SPACE_3 and LEFTTRIM_3_STRING are three spaces each, while CONST_SprCharacter is two.
    ''' Padding built from them differs by one column.
    ''' </summary>
    Friend Const SPACE_3 As String = "   "
    ''' <summary>
    ''' SPACE_STRING, CR_SPACE_STRING and gc_strSpace are each one space character.
    ''' </summary>
    Friend Const SPACE_STRING As String = " "
    Friend Const CR_SPACE_STRING As String = " "
    Friend Const gc_strSpace As String = " "
    Friend Const gc_strUnderScore As String = "_"
    ''' <summary>
    ''' GetReportFile writes its own "\" literal rather than using this constant. Changing this
    ''' value does not change the paystub paths it builds.
    ''' </summary>
    Friend Const LETTER_BACKSLASH As String = "\"
    Friend Const g_string_dot As String = "."
    Friend Const LEFTTRIM_3_STRING As String = "   "
    Friend Const CONST_SprCharacter As String = "  "
    ''' <summary>
    ''' Both are a single slash, so date parts joined with either give the same text.
    ''' </summary>
    Friend Const _strMonth As String = "/"
    Friend Const _strSlashYear As String = "/"
    Friend Const gc_Check As String = "X"
    Friend Const MODULES_DD2 As String = "Y"
    ''' <summary>
    ''' FM_MONEY, FORMAT_NUMBER_COMMA_DOT_00 and String_format_amount are the same pattern. For
    ''' example, 1234.5 formats as "1,234.50" under a culture whose group separator is a comma and
    ''' whose decimal separator is a point.
    ''' </summary>
    Friend Const FM_MONEY As String = "#,##0.00"
    ''' <summary>
    ''' Whole-number pattern: 1234.56 formats as "1,235", because the fraction is rounded away and a
    ''' group separator is inserted.
    ''' </summary>
    Friend Const FM_WHOLE_NUMBER As String = "#,##0"
    ''' <summary>
    ''' FORMAT_ROUND_2, USshort_DOLLAR_FORMAT, eDollarsOnly and gstrDecimalStringFormat_V9 all use
    ''' "0.00". This pattern has no grouping, so 1234.5 becomes "1234.50".
    ''' </summary>
    Friend Const FORMAT_ROUND_2 As String = "0.00"
    Friend Const FORMAT_NUMBER_COMMA_DOT_00 As String = "#,##0.00"
    Friend Const USshort_DOLLAR_FORMAT As String = "0.00"
    Friend Const eDollarsOnly As String = "0.00"
    Friend Const gstrDecimalStringFormat_V9 As String = "0.00"
    Friend Const String_format_amount As String = "#,##0.00"
    ''' <summary>
    ''' Four date patterns share "MM/dd/yyyy". Uppercase MM is the month; lowercase mm would be
    ''' minutes. In .NET formatting the slash is the culture's date separator, so output under a
    ''' culture with another separator uses that character.
    ''' </summary>
    Friend Const gc_FormatDate As String = "MM/dd/yyyy"
    Friend Const CR_STYLE_MMDDYYYY As String = "MM/dd/yyyy"
    Friend Const gc_strFormat_ShortDate2 As String = "MM/dd/yyyy"
    Friend Const g_VBStringConvertDateFormat As String = "MM/dd/yyyy"
    ''' <summary>
    ''' Both extension constants include the leading dot. That matches the form Path.GetExtension
    ''' returns and GetMIMEType compares against.
    ''' </summary>
    Friend Const FILE_PDF_EXTENSION As String = ".pdf"
    Friend Const PDF_FileName_Extension As String = ".pdf"
    ''' <summary>
    ''' Full state names, not codes. New Hampshire and Indiana each appear under two constants with
    ''' equal values, so either one matches the same data.
    ''' </summary>
    Friend Const LC_STATE_ALABAMA As String = "Alabama"
    Friend Const LC_STATE_COLORADO As String = "Colorado"
    Friend Const LC_STATE_GEORGIA As String = "Georgia"
    Friend Const LC_STATE_INDIANA As String = "Indiana"
    Friend Const LC_STATE_NEW_HAMPSHIRE As String = "New Hampshire"
    Friend Const LC_STATE_ARKANSAS As String = "Arkansas"
    Friend Const LC_STATE_ILLINOIS As String = "Illinois"
    Friend Const LC_STATE_KEN_TUCKY As String = "Kentucky"
    Friend Const gstrMinnesota As String = "Minnesota"
    Friend Const gstrMassachusetts As String = "Massachusetts"
    Friend Const gstrMississippi As String = "Mississippi"
    Friend Const gstrNevada As String = "Nevada"
    Friend Const gstrNebraska As String = "Nebraska"
    Friend Const gstrNewHampshire As String = "New Hampshire"
    Friend Const gstrNewJersey As String = "New Jersey"
    Friend Const gstrNewYork As String = "New York"
    Friend Const gstrNorthCarolina As String = "North Carolina"
    Friend Const gstrOklahoma As String = "Oklahoma"
    Friend Const gstrPennsylvania As String = "Pennsylvania"
    Friend Const gstrRhodeIsland As String = "Rhode Island"
    Friend Const gstrSouthCarolina As String = "South Carolina"
    Friend Const gstrIndiana As String = "Indiana"
    Friend Const gstrWashington As String = "Washington"
    ' Report parameters are joined with the ASCII field separator.
    Friend ReadOnly g_chrFS As String = ChrW(28)
    ''' <summary>
    ''' A one-element array for the String.Split overload that takes string separators. ReadOnly
    ''' fixes the array reference but not its element, which can still be reassigned.
    ''' </summary>
    Friend ReadOnly Delimiters As String() = {"|"}
    ''' <summary>
    ''' A Char, not a String, so it can be compared directly against a single character of a string.
    ''' </summary>
    Friend Const gc_DEC_SEPARATE As Char = "."c
    ''' <summary>
    ''' Visual Basic converts True to -1 with CInt, not 1. A converted Boolean compared with this
    ''' constant does not match.
    ''' </summary>
    Friend Const TRUE_VALUE As Integer = 1
    ''' <summary>
    ''' A fixed 31, independent of which month it is used with.
    ''' </summary>
    Friend Const g_DayOfMonth As Integer = 31
    ' New York's re-employment service fund rate, 0.075% of the wages it is applied to.
    Friend Const ReEmploymentServiceFundRate As Decimal = 0.00075D
    ''' <summary>
    ''' Each font is built once when the module initializes, at 11 points, which is the default unit
    ''' of this constructor, and is shared by every user. Disposing one would break all later code
    ''' that draws with it.
    ''' </summary>
    Friend ReadOnly Font_Courier_New As New System.Drawing.Font("Courier New", 11)
    Friend ReadOnly Font_Arial As New System.Drawing.Font("Arial", 11)
    ' The adjust-form key of the W-2c print, the one its other versions read.
    Friend Const PR_W2c_Print As String = "W2c"
    ' Pay type IDs of the salary, sick, vacation and holiday lines of a client entry.
    Friend Const csEmployeeHourlyRateID As String = "csEmployeeHourlyRateID"
    ''' <summary>
    ''' The eight pay type keys come in hourly and salary pairs for rate, sick pay, vacation and
    ''' holiday. Each pair holds two different texts.
    ''' </summary>
    Friend Const csEmployeeSalaryRateID As String = "csEmployeeSalaryRateID"
    Friend Const csEmployeeHourlySickPayID As String = "csEmployeeHourlySickPayID"
    Friend Const csEmployeeSalarySickPayID As String = "csEmployeeSalarySickPayID"
    Friend Const csEmployeeHourlyVacationID As String = "csEmployeeHourlyVacationID"
    Friend Const csEmployeeSalaryVacationID As String = "csEmployeeSalaryVacationID"
    Friend Const csEmployeeHourlyHolidayID As String = "csEmployeeHourlyHolidayID"
    Friend Const csEmployeeSalaryHolidayID As String = "csEmployeeSalaryHolidayID"
End Module

''' <summary>
''' Holds L0 through L29 and L47 through L50 only. Passing one to bvq_Language.LanguageSearch
''' returns that key, so LangTable.L5 yields "L5".
''' </summary>
Friend NotInheritable Class LangTable
    Friend Const L0 As String = "L0"
    Friend Const L1 As String = "L1"
    Friend Const L2 As String = "L2"
    Friend Const L3 As String = "L3"
    Friend Const L4 As String = "L4"
    Friend Const L5 As String = "L5"
    Friend Const L6 As String = "L6"
    Friend Const L7 As String = "L7"
    Friend Const L8 As String = "L8"
    Friend Const L9 As String = "L9"
    Friend Const L10 As String = "L10"
    Friend Const L11 As String = "L11"
    Friend Const L12 As String = "L12"
    Friend Const L13 As String = "L13"
    Friend Const L14 As String = "L14"
    Friend Const L15 As String = "L15"
    Friend Const L16 As String = "L16"
    Friend Const L17 As String = "L17"
    Friend Const L18 As String = "L18"
    Friend Const L19 As String = "L19"
    Friend Const L20 As String = "L20"
    Friend Const L21 As String = "L21"
    Friend Const L22 As String = "L22"
    Friend Const L23 As String = "L23"
    Friend Const L24 As String = "L24"
    Friend Const L25 As String = "L25"
    Friend Const L26 As String = "L26"
    Friend Const L27 As String = "L27"
    Friend Const L28 As String = "L28"
    Friend Const L29 As String = "L29"
    Friend Const L47 As String = "L47"
    Friend Const L48 As String = "L48"
    Friend Const L49 As String = "L49"
    Friend Const L50 As String = "L50"
End Class
''' <summary>
''' User setting keys for the employee, employer-state and state tax tables and columns. Only the
''' numbered suffixes listed here exist.
''' </summary>
Friend NotInheritable Class USER_SETTINGS
    Friend Const fs_EmployeeTaxTable01 As String = "fs_EmployeeTaxTable01"
    Friend Const fs_EmployeeTaxTable02 As String = "fs_EmployeeTaxTable02"
    Friend Const fs_EmployeeTaxTable03 As String = "fs_EmployeeTaxTable03"
    Friend Const fs_EmployeeTaxTable04 As String = "fs_EmployeeTaxTable04"
    Friend Const fs_EmployeeTaxTable05 As String = "fs_EmployeeTaxTable05"
    Friend Const fs_EmployeeTaxTable06 As String = "fs_EmployeeTaxTable06"
    Friend Const fs_EmployeeTaxTable07 As String = "fs_EmployeeTaxTable07"
    Friend Const fs_EmployeeTaxTable08 As String = "fs_EmployeeTaxTable08"
    Friend Const fs_EmployeeTaxTable09 As String = "fs_EmployeeTaxTable09"
    Friend Const fs_EmployeeTaxTable11 As String = "fs_EmployeeTaxTable11"
    Friend Const fs_EmployerStateTaxTable02 As String = "fs_EmployerStateTaxTable02"
    Friend Const fs_EmployerStateTaxTable04 As String = "fs_EmployerStateTaxTable04"
    Friend Const fs_EmployerStateTaxTable19 As String = "fs_EmployerStateTaxTable19"
    Friend Const fs_EmployerStateTaxTable20 As String = "fs_EmployerStateTaxTable20"
    Friend Const fs_EmployerStateTaxTable21 As String = "fs_EmployerStateTaxTable21"
    Friend Const fs_EmployerStateTaxTable22 As String = "fs_EmployerStateTaxTable22"
    Friend Const fs_StateTaxColumn02 As String = "fs_StateTaxColumn02"
    Friend Const fs_StateTaxColumn03 As String = "fs_StateTaxColumn03"
    Friend Const fs_StateTaxColumn32 As String = "fs_StateTaxColumn32"
    Friend Const fs_StateTaxTable02 As String = "fs_StateTaxTable02"
    Friend Const fs_StateTaxTable03 As String = "fs_StateTaxTable03"
    Friend Const fs_StateTaxTable04 As String = "fs_StateTaxTable04"
    Friend Const fs_StateTaxTable05 As String = "fs_StateTaxTable05"
    Friend Const fs_StateTaxTable07 As String = "fs_StateTaxTable07"
    Friend Const fs_StateTaxTable08 As String = "fs_StateTaxTable08"
    Friend Const fs_StateTaxTable09 As String = "fs_StateTaxTable09"
    Friend Const fs_StateTaxTable11 As String = "fs_StateTaxTable11"
    Friend Const fs_TaxBaseAmount As String = "fs_TaxBaseAmount"
    Friend Const fs_TaxBaseLimitAmount As String = "fs_TaxBaseLimitAmount"
    Friend Const fs_TaxTable As String = "fs_TaxTable"
End Class
''' <summary>
''' The two keys hold the same words in swapped order, so they stay distinct texts.
''' </summary>
Friend NotInheritable Class SQLText
    Friend Const PR_SELECT_DEFAULT_EMP_NAME_NUMBER As String = "PR_SELECT_DEFAULT_EMP_NAME_NUMBER"
    Friend Const PR_SELECT_DEFAULT_EMP_NUMBER_NAME As String = "PR_SELECT_DEFAULT_EMP_NUMBER_NAME"
End Class
''' <summary>
''' Despite the int prefix these are String constants. Numeric use needs a conversion, which would
''' not parse these identifiers.
''' </summary>
Friend NotInheritable Class Global_PR_Parameters
    Friend Const intEmployeeAdjustedAmount As String = "intEmployeeAdjustedAmount"
    Friend Const intEmployeeAdjustedAmount_MarriedAndHead2020 As String = "intEmployeeAdjustedAmount_MarriedAndHead2020"
    Friend Const intEmployeeAdjustedAmount_Single2020 As String = "intEmployeeAdjustedAmount_Single2020"
End Class
''' <summary>
''' Members are reached as CR_SETUP.FontCR and CR_SETUP.msgErrormsg, separate from the module-level
''' font and message keys.
''' </summary>
Friend NotInheritable Class CR_SETUP
    Friend Const FontCR As String = "FontCR"
    Friend Const msgErrormsg As String = "msgErrormsg"
End Class
Friend NotInheritable Class Cons_StringFormat
    Friend Const TMsFont As String = "TMsFont"
End Class
Friend NotInheritable Class MainForm
    Friend Const SummaryTemplateConfigFile As String = "SummaryTemplateConfigFile"
End Class
Friend NotInheritable Class Main_GetSerialData
    Friend Const CheckCHKNumber As String = "CheckCHKNumber"
End Class
''' <summary>
''' Holds the same single tab as String_TAB in the module.
''' </summary>
Friend NotInheritable Class AME_Constants
    Friend Const g_cTab As String = vbTab
End Class
Friend NotInheritable Class mEnum
    Friend NotInheritable Class KeyInput
        ''' <summary>
        ''' In SendKeys notation, braces mark a named key. This text therefore sends the Enter key
        ''' rather than the letters E, N, T, E, R.
        ''' </summary>
        Friend Const KEYENTER As String = "{ENTER}"
    End Class
End Class
''' <summary>
''' Its one member has the value 0. GetMessageText turns it into the text "msgOregonFMLNotSetup".
''' </summary>
Friend Enum MsgEnum
    msgOregonFMLNotSetup
End Enum
''' <summary>
''' arf returns the member name as written, underscores included, so the result is "Comic_Sans_MS".
''' </summary>
Friend Enum j_Key
    Comic_Sans_MS
End Enum

' Look-ups of texts by key (a resource string, a language table entry, a decoded value): the
' texts are not here, so each returns the key it is asked for.
Friend NotInheritable Class KeyText
    ''' <summary>
    ''' An instance method, so callers reach it through SR_instance. It returns the argument
    ''' unchanged, and a Nothing key comes back as Nothing.
    ''' </summary>
    Friend Function GetString(ByVal key As String) As String
        Return key
    End Function
End Class
Friend NotInheritable Class bvq_Language
    ''' <summary>
    ''' The language argument is ignored. Every language returns the same text, namely the key.
    ''' </summary>
    Friend Shared Function LanguageSearch(ByVal language As String, ByVal key As String) As String
        Return key
    End Function
    ''' <summary>
    ''' Hands back the key unchanged, so the error shown is the key's own text.
    ''' </summary>
    Friend Shared Function SystemErrorMessage(ByVal key As String) As String
        Return key
    End Function
End Class
Friend NotInheritable Class VBEF
    Friend NotInheritable Class C1EncDec
        ''' <summary>
        ''' Returns its input untouched. Output therefore equals input for every string, Nothing
        ''' included.
        ''' </summary>
        Friend Shared Function Dec(ByVal text As String) As String
            Return text
        End Function
    End Class
End Class
Partial Module HiddenNames
    ''' <summary>
    ''' One KeyText created when the module initializes and shared by every caller of
    ''' SR_instance.GetString.
    ''' </summary>
    Friend ReadOnly SR_instance As New KeyText
    ''' <summary>
    ''' Enum.ToString gives the member name for a defined value. A value outside the enum, such as
    ''' CType(5, MsgEnum), yields the digits "5".
    ''' </summary>
    Friend Function GetMessageText(ByVal message As MsgEnum) As String
        Return message.ToString
    End Function
    ''' <summary>
    ''' Same conversion as GetMessageText, applied to j_Key.
    ''' </summary>
    Friend Function arf(ByVal key As j_Key) As String
        Return key.ToString
    End Function
End Module

' The SQL words, tables and columns Module_OH builds its statements from, and a few texts other
' forms name through the same class. It also answers Constants.vbCrLf, which it would otherwise
' hide from Microsoft.VisualBasic.Constants.
Friend NotInheritable Class Constants
    ''' <summary>
    ''' Copies the library constant, so Constants.vbCrLf is a carriage return followed by a line
    ''' feed, as usual.
    ''' </summary>
    Friend Const vbCrLf As String = Microsoft.VisualBasic.vbCrLf
    ''' <summary>
    ''' The keywords carry their own surrounding spaces so pieces can be joined without extra
    ''' separators. For example, cUpdate &amp; TableName.PR_PayInformation &amp; cSet &amp;
    ''' Field.PR_PayInformation.StateCode &amp; cEqual &amp; cQuote &amp; State.OH &amp; cQuote
    ''' gives "UPDATE PR_PayInformation SET StateCode = 'OH'".
    ''' </summary>
    Friend Const cUpdate As String = "UPDATE "
    Friend Const cSet As String = " SET "
    Friend Const cWhere As String = " WHERE "
    Friend Const cSelect As String = "SELECT "
    Friend Const cFrom As String = " FROM "
    Friend Const cAnd As String = " AND "
    Friend Const cNot As String = " NOT "
    Friend Const cExists As String = " EXISTS "
    Friend Const cEqual As String = " = "
    ''' <summary>
    ''' A single quote that opens and closes a SQL text literal, wrapping a value on both sides.
    ''' </summary>
    Friend Const cQuote As String = "'"
    Friend Const cComma As String = ", "
    Friend Const cOpen_Parenthesis As String = "("
    Friend Const cClose_Parenthesis As String = ")"
    ''' <summary>
    ''' cZero and Zero are both the text "0", not the number zero.
    ''' </summary>
    Friend Const cZero As String = "0"
    Friend Const Zero As String = "0"
    Friend Const cPostId As String = "PostID"
    ''' <summary>
    ''' Equals TableName.PR_PayInformation &amp; "." &amp; FieldName.IdValue. The table prefix keeps
    ''' the Id column unambiguous when a NOT EXISTS subquery names another table with its own Id.
    ''' </summary>
    Friend Const cPayInfoId As String = "PR_PayInformation.Id"
    Friend Const CHECKED_SYMBOL As String = "X"
    Friend Const LETTER_FONT_TYPE As String = "LETTER_FONT_TYPE"
    Friend Const FontNamePRD As String = "FontNamePRD"
    Friend Const _VA_FC_20_FORMS As String = "_VA_FC_20_FORMS"
    Friend Const _FORMS_FOLDER As String = "_FORMS_FOLDER"
    ''' <summary>
    ''' Nested classes keep table, column and state names apart. Each is reached as
    ''' Constants.TableName.X and so on.
    ''' </summary>
    Friend NotInheritable Class TableName
        Friend Const PR_PayInformation As String = "PR_PayInformation"
        Friend Const PR_DeductionInformation As String = "PR_DeductionInformation"
    End Class
    Friend NotInheritable Class FieldName
        Friend Const IdValue As String = "Id"
    End Class
    Friend NotInheritable Class State
        Friend Const OH As String = "OH"
    End Class
    Friend NotInheritable Class Field
        ''' <summary>
        ''' This class shares its name with the TableName.PR_PayInformation constant. The two never
        ''' clash because each is reached through its own parent class.
        ''' </summary>
        Friend NotInheritable Class PR_PayInformation
            Friend Const StateCode As String = "StateCode"
            Friend Const StateCode_2 As String = "StateCode_2"
            Friend Const StateAmount As String = "StateAmount"
            Friend Const AddCode_MoneyCode As String = "AddCode_MoneyCode"
            Friend Const SocialSecurityAmount As String = "SocialSecurityAmount"
        End Class
    End Class
End Class

' String-hiding helpers that forms of this part call without qualification. The texts are not
' here, so each returns its key as text ("113" for 113) and decodes nothing.
Partial Module HiddenNames
    ''' <summary>
    ''' Each helper turns the integer into its decimal digits, so u(5), NSC(5) and MsgText(5) all
    ''' return "5". Negative keys keep their minus sign.
    ''' </summary>
    Friend Function Win7(ByVal key As Integer) As String
        Return key.ToString
    End Function
    Friend Function mLoadResString(ByVal key As Integer) As String
        Return key.ToString
    End Function
    Friend Function u(ByVal key As Integer) As String
        Return key.ToString
    End Function
    Friend Function ToStr(ByVal key As Integer) As String
        Return key.ToString
    End Function
    Friend Function NSC(ByVal key As Integer) As String
        Return key.ToString
    End Function
    Friend Function MsgText(ByVal key As Integer) As String
        Return key.ToString
    End Function
End Module

Namespace Global.Resources
    ' The string-hiding helper Global.Resources.StringTable of PR_941_21's layout code: it returns its
    ' key as text and decodes nothing.
    Friend Module StringTable
        ''' <summary>
        ''' The Global prefix places this namespace at the root, whatever the project's root
        ''' namespace is. Code inside Resources can therefore call StringTable.GetString directly.
        ''' </summary>
        Friend Function GetString(ByVal key As Integer) As String
            Return key.ToString
        End Function
    End Module
End Namespace

Friend NotInheritable Class ConstantParameterClass
    ''' <summary>
    ''' Holds its own name as text, so a comparison against it matches only that exact string.
    ''' </summary>
    Friend Const NoDataFound As String = "NoDataFound"
End Class

' Keys of the tax deposit totals the payroll journal prints, as its other state pages read them.
Friend NotInheritable Class TaxAccountProperty
    ''' <summary>
    ''' Integer keys, compared numerically rather than as text.
    ''' </summary>
    Friend Const State_Withholding As Integer = 3
    Friend Const Unemployment_Compensation As Integer = 4
End Class

Friend Enum PR_StateSetup
    ''' <summary>
    ''' SUI is given the value 1, and ToString on that value gives "SUI".
    ''' </summary>
    SUI = 1
End Enum

' Attachment helpers of Class_Mail: the paystub file of a pay date in the company folder, and the
' MIME type of a file by its extension.
Partial Module HiddenNames
    ''' <summary>
    ''' Path and company ID are joined with nothing between them, so g_strDatabasePath must end with
    ''' a separator. The pay date becomes eight digits (four-digit year, two-digit month, two-digit
    ''' day), followed by an underscore and the given file name.
    ''' </summary>
    Friend Function GetReportFile(ByVal datPaystub As Date, ByVal strFileName As String) As String
        Return g_strDatabasePath & g_strMyCompanyID & "\" & Format(datPaystub, "yyyyMMdd") & "_" & strFileName
    End Function
End Module
Friend NotInheritable Class FileTools
    ''' <summary>
    ''' The extension is lowercased first, so "Stub.PDF" maps to application/pdf. A name with no
    ''' extension yields an empty extension and falls to application/octet-stream. A Nothing name
    ''' makes GetExtension return Nothing, and the ToLowerInvariant call then throws.
    ''' </summary>
    Friend Shared Function GetMIMEType(ByVal strFileName As String) As String
        Select Case IO.Path.GetExtension(strFileName).ToLowerInvariant
            Case ".pdf" : Return "application/pdf"
            Case ".txt" : Return "text/plain"
            Case Else : Return "application/octet-stream"
        End Select
    End Function
End Class

' A font name whose text is not known, as MD_MW508 names it: it holds its key as text.
Friend NotInheritable Class CMB_State
    ''' <summary>
    ''' Reached as CMB_State.State10 and holding its own name.
    ''' </summary>
    Friend Const State10 As String = "State10"
End Class
