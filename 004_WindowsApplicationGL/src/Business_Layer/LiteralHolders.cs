/*
 * Names the program's fixed texts, numbers and codes as const members of static classes and as
 * enums, all in one namespace except the Utilities and Presentation_Layer classes nested inside
 * it. Nothing here runs except VALIDATE_MODULES_INTERMOD_WARNING_FUNC; every other member is a
 * const, an enum value or one static readonly date. A const is copied into the calling code when
 * that code compiles, so a caller in another assembly sees a changed value only after it is
 * rebuilt. Many texts appear under several names in different classes, and each copy changes on
 * its own.
 */
using System;

// The classes that hold, under a name, the literals the screens and reports use: column and
// row-type names, report names and file names, captions, messages and fixed numbers. Their callers
// name them and none of them shipped; each value is what its name and its callers say it is.
namespace WindowsApplication_GL
{
    /// <summary>Captions of the DBase writers' error messages: the writer's name.</summary>
    static class CommonFortmsAndVars
    {
        /// <summary>
        /// The number in each name is only a label and jumps from Message12 to Message25; each text
        /// is a writer's name, and a suffix after ' - ' tells apart the captions that share a
        /// writer.
        /// </summary>
        public const string Message1 = "writeGLRecurringEntriesDetails";
        public const string Message2 = "writeReservedAccounts";
        public const string Message3 = "writeGLJournal";
        public const string Message4 = "writeGLJournal - connection";
        public const string Message5 = "writeGLJournal - single";
        public const string Message6 = "writeMainVendors";
        public const string Message7 = "writeMainVendors - connection";
        public const string Message8 = "writeMainDepartments";
        public const string Message9 = "writeMainDepartments - connection";
        public const string Message10 = "writeMainAddressInfo";
        public const string Message11 = "writeMainAddressInfo - connection";
        public const string Message12 = "writeGLMaster";
        public const string Message25 = "writeGLMaster - list";
        public const string Message26 = "writeGLSetup";
    }

    /// <summary>
    /// Groups its members under the comments inside. Some texts recur under other names, such as
    /// 'DisclaimerLetter' in REPORT_FILE_FOR_OVERVIEW and
    /// REPORT_ADDRESS_FOR_DISCLAIMER_POST_RECONCILIATION, or 'Un-Assigned' in UNDISTRIBUTEDNAME and
    /// NO_DEPARTMENT_STR, so changing one leaves the other as it was.
    /// </summary>
    static class Constants
    {
        // files and reports
        public const string GL_CUSTOM_REPORTS_XML_FILENAME = @"\GLCustomReportInfo.xml";
        /// <summary>
        /// GL_CUSTOM_REPORTS_XML_FILENAME starts with a backslash so it can follow a folder that
        /// has no trailing separator, while XML_EXT carries its own dot: 'BalanceSheet' + XML_EXT
        /// gives 'BalanceSheet.xml'.
        /// </summary>
        public const string XML_EXT = ".xml";
        public const string REPORT_FILE_FOR_OVERVIEW = "DisclaimerLetter";
        public const string REPORT_ADDRESS_FOR_DISCLAIMER_POST_RECONCILIATION = "DisclaimerLetter";
        public const string PLCOMPARATIVEREPORTNAME = "PLComparative";
        public const string PREPARERNAME = "preparerName";
        public const string PREPARERTITLE = "preparerTitle";
        // departments in report headings
        public const string COMPANYWIDEDEPTSNAME = "Company Wide";
        public const string UNDISTRIBUTEDNAME = "Un-Assigned";
        public const string NO_DEPARTMENT_STR = "Un-Assigned";
        public const string COMBINING_STR = "Consolidated";
        /// <summary>
        /// These two wrap a text in plain brackets: START + 'Consolidated' + END gives
        /// '[Consolidated]', which is not equal to the spaced '[ Consolidated ]' held by
        /// specialCasesDepartmentAndAccounts.ALL_DEPARTMENTS_DISPLAY_PL.
        /// </summary>
        public const string INSIDE_SQBRACKETS_START_STR = "[";
        public const string INSIDE_SQBRACKETS_END_STR = "]";
        public const string SPACE = " ";
        /// <summary>
        /// COMMA carries a trailing space, so 'A' + COMMA + 'B' gives 'A, B';
        /// EnumGLStringGeneral.comma is the bare ','.
        /// </summary>
        public const string COMMA = ", ";
        public const string COLON = ":";
        public const string LINE_BREAK = "\n";
        /// <summary>
        /// The four-letter text 'NULL', not a null reference, so a null string never equals it.
        /// </summary>
        public const string NULL_TYPE = "NULL";
        public const string INPUTERROR = "Input Error";
        // columns of the lists bound to the entry screens' combos and grids
        public const string entryNum = "id";
        public const string vendorCode = "vendorID";
        public const string vendorName = "vendorName";
        public const string addressInfoId = "idAddressInfo";
        public const string comments = "comments";
        public const string federalId = "federalId";
        public const string type1099 = "type1099";
        public const string boxNumber1099 = "boxNumber1099";
        public const string vendorAccountNumber = "accountNumber";
        public const string paymentTerms = "paymentTerms";
        public const string discountPercentage = "discountPercentage";
        public const string daysForDiscount = "numberOfDaysForDiscount";
        public const string journalCode = "journalID";
        public const string journalName = "journalName";
        public const string acctNumber = "accountNumber";
        public const string acctName = "accountName";
        /// <summary>
        /// acctNum differs from acctNumber only by its capital A, and it holds the same text as
        /// GLSQLConstants.ACCOUNT_NUMBER_CAPS and ColNames.AccountNumber.
        /// </summary>
        public const string acctNum = "AccountNumber";
        public const string groupId = "idGroup";
        public const string accountActive = "accountActive";
        public const string accountCashFlow = "accountCashFlow";
        public const string accountConsolidateThru = "accountConsolidateThru";
        public const string accountType = "accountType";
        public const string DeptNum = "departmentID";
        public const string deptDesc = "departmentName";
        // the GL entry screen's grid columns
        public const string AccountNumber = "Account #";
        public const string AccountDescription = "Description";
        public const string NameOfDepartment = "Dept #";
        public const string JournalID = "idLedgerDetail";
        public const string DropDown = "Description";
        // the disclaimer letter
        public const string MINIMA = "";
        /// <summary>
        /// Each marker includes its square brackets, so a text that holds 'REPORT_DATE' without
        /// them does not contain the marker.
        /// </summary>
        public const string LETTER_CURRENT_DATE = "[CURRENT_DATE]";
        public const string LETTER_REPORT_DATE = "[REPORT_DATE]";
        public const string NUM_OF_MONTHS = "[NUM_OF_MONTHS]";
        /// <summary>
        /// DEAR holds 'Date:'. DEAR_SENTENCE_2 ends with a space, so a business name can follow it
        /// directly: 'To the Management of ' + 'X' gives 'To the Management of X'.
        /// </summary>
        public const string DEAR = "Date:";
        public const string DEAR_SENTENCE_2 = "To the Management of ";
        /// <summary>
        /// Both texts start with a space so they can be joined to the words before them: 'the
        /// twelve' + CLOSE_THE_ACCOUNTS gives 'the twelve months then ended.'
        /// </summary>
        public const string PERIOD_ENDING = " for the period ending";
        public const string CLOSE_THE_ACCOUNTS = " months then ended.";
        public const string TEXT_LETTER_4_BASED_ON_REPORT_FROM = "The statements were compiled from the records of the business.";
        public const string TEXT_LETTER_4_YOUR_MINIMA = "Sincerely,";
    }

    /// <summary>The old check register's formats and layout files (the New screen's two reports).</summary>
    static class config
    {
        public const string REPORT_OPTION_NORMAL_FORMAT = "Cash Book";
        public const string REPORT_OPTION_WITH_RUNNING_BALANCE = "Check Register";
        /// <summary>
        /// The paths begin with '/' and carry no extension; with REPORT_XML appended,
        /// REPORT_CHK_REGISTER_1 becomes '/Report_Templates/Deposit_And_Check_Register_Report.xml'.
        /// </summary>
        public const string REPORT_CHK_REGISTER_1 = "/Report_Templates/Deposit_And_Check_Register_Report";
        public const string REPORT_CHK_REGISTER_WITH_RUNNING_BALANCE_2 = "/Report_Templates/Check_Register_Report_New_Running_Balance";
        public const string REPORT_XML = ".xml";
    }

    /// <summary>The prefix of the older comparative statement's total rows.</summary>
    static class constantsRes
    {
        /// <summary>
        /// 'Total' has no trailing space, unlike MessagesToClient.TOTAL ('Total '), so joining it
        /// to a following word needs a separator of its own.
        /// </summary>
        public const string prefTotal = "Total";
    }

    /// <summary>
    /// Both month runs, FIRST_MONTH to TWELVTH_MONTH and JANUARY to DECEMBER, count from 1 to 12,
    /// the same scale that DateTime.Month and MonthEnum use.
    /// </summary>
    static class NumberConstants
    {
        public const int ZERO_INT = 0;
        public const int ONE_INT = 1;
        public const int TWENTY_INT = 20;
        public const int MINUS_ONE_INT = -1;
        public const long ZERO_LONG = 0L;
        public const long MINUS_ONE_LONG = -1L;
        public const long MINUS_TWO_LONG = -2L;
        public const decimal ZERO_DECIMAL = 0m;
        public const float ZERO_FLOAT = 0f;
        public const int FIRST_DAY = 1;
        public const int FIRST_MONTH = 1;
        public const int SECOND_MONTH = 2;
        public const int THIRD_MONTH = 3;
        public const int FOURTH_MONTH = 4;
        public const int FIFTH_MONTH = 5;
        public const int SIXTH_MONTH = 6;
        public const int SEVENTH_MONTH = 7;
        public const int EIGHT_MONTH = 8;
        public const int NINTH_MONTH = 9;
        public const int TENTH_MONTH = 10;
        public const int ELEVENTH_MONTH = 11;
        public const int TWELVTH_MONTH = 12;
        public const int JANUARY = 1;
        public const int FEBRUARY = 2;
        public const int MARCH = 3;
        public const int APRIL = 4;
        public const int MAY = 5;
        public const int JUNE = 6;
        public const int JULY = 7;
        public const int AUGUST = 8;
        public const int SEPTEMBER = 9;
        public const int OCTOBER = 10;
        public const int NOVEMBER = 11;
        public const int DECEMBER = 12;
        /// <summary>
        /// DateTime can't be a const, so this member is static readonly and set at run time. It
        /// equals DateTime.MinValue, which is also what default(DateTime) gives.
        /// </summary>
        public static readonly DateTime ZERO_DATE = DateTime.MinValue;
    }

    /// <summary>
    /// The full names have no separate May entry; 'May' is both its short and its full form, so
    /// STR_MAY serves for both.
    /// </summary>
    static class Strings
    {
        public const string STR_JAN = "Jan";
        public const string STR_FEB = "Feb";
        public const string STR_MAR = "Mar";
        public const string STR_APR = "Apr";
        public const string STR_MAY = "May";
        public const string STR_JUN = "Jun";
        public const string STR_JUL = "Jul";
        public const string STR_AUG = "Aug";
        public const string STR_SEP = "Sep";
        public const string STR_OCT = "Oct";
        public const string STR_NOV = "Nov";
        public const string STR_DEC = "Dec";
        public const string STR_JANUARY = "January";
        public const string STR_FEBRAURY = "February";
        public const string STR_MARCH = "March";
        public const string STR_APRIL = "April";
        public const string STR_JUNE = "June";
        public const string STR_JULY = "July";
        public const string STR_AUGUST = "August";
        public const string STR_SEPTEMBER = "September";
        public const string STR_OCTOBER = "October";
        public const string STR_NOVEMBER = "November";
        public const string STR_DECEMBER = "December";
        /// <summary>
        /// Ends with a space so the business name can follow it directly.
        /// </summary>
        public const string STR_WE_HAVE_NOT_BEEN_ENGAGED = "We have compiled, without audit or review, the financial statements of ";
    }

    static class ApplicationConstants
    {
        public const string NEWLINE = "\n";
        public const string SPACE = " ";
        public const string COMMA = ", ";
        /// <summary>
        /// Holds the month 12 as text. GLGlobalVariables.calendarYear,
        /// EnumSQLGLSetup.BUSINESS_YEAR_END_DEFAULT, Globals.endDateDec31 and
        /// VeltaTec.CALENDAR_YEAR_END hold the same '12', and comparing any of them with an int
        /// needs a parse first.
        /// </summary>
        public const string FIRST_MONTH_STRING = "12";
        /// <summary>
        /// In these .NET patterns, MMMM gives the month's full name in the formatting culture and d
        /// gives the day without a leading zero. MM/dd/yyyy pads month and day to two digits, and
        /// each '/' is replaced by the culture's date separator.
        /// </summary>
        public const string DATE_FORMAT_MMMM_d_yyyy = "MMMM d, yyyy";
        public const string DATE_FORMAT_MMDDYYYY = "MM/dd/yyyy";
    }

    static class GLGlobalVariables
    {
        /// <summary>
        /// Row-type codes of one or two letters. GLAccountHeader and GLaccountHeader differ only by
        /// case and both hold 'H', as do EnumReportBSAccountTypes.HEADER and H.
        /// </summary>
        public const string GLaccount = "A";
        public const string GLAccountDeleted = "D";
        public const string GLAccountHeader = "H";
        public const string GLaccountHeader = "H";
        public const string GLStatement = "S";
        public const string GLComment = "C";
        public const string headerGroup = "HG";
        public const string totalGroup = "TG";
        public const string subTotal = "ST";
        public const string blankLine = "B";
        public const string noActivity = "No Activity";
        public const string calendarYear = "12";
        public const string glxmlFileExtension = ".xml";
        /// <summary>
        /// The report name without extension; with glxmlFileExtension it gives
        /// 'BalanceSheetComparative.xml'. Each Description equals its short name, not its FullName.
        /// </summary>
        public const string balanceSheetComparative = "BalanceSheetComparative";
        public const string balanceSheetComparativeFullName = "Comparative Balance Sheet";
        public const string balanceSheetComparativeDescription = "BalanceSheetComparative";
        public const string balanceSheetCompWithSuppSched = "BalanceSheetComparativeSupportingSchedule";
        public const string balanceSheetComparativeWithSupportingScheduleFullName = "Comparative Balance Sheet with Supporting Schedule";
        public const string balanceSheetCompWithSuppSchedDescription = "BalanceSheetComparativeSupportingSchedule";
        public const string glSetupFullName = "Cover Sheet";
    }

    static class EnumGLStringGeneral
    {
        public const string space = " ";
        public const string threeSpaces = "   ";
        public const string fourSpaces = "    ";
        public const string comma = ",";
        public const string commaAndSpace = ", ";
        /// <summary>
        /// Two sections: positive and zero first, negative second. For example, 1234.5 prints
        /// '$1,234.50', 0 prints '$0.00', and -1234.5 prints '($1,234.50)', with the parentheses
        /// replacing the minus sign. The '$' is literal, not the culture's currency symbol, while
        /// ',' and '.' follow the culture's separators.
        /// </summary>
        public const string numericFormat = "$#,##0.00;($#,##0.00)";
        public const string numericFormatNoSymbols = "#,##0.00;(#,##0.00)";
        /// <summary>
        /// Each line is twelve characters. The bold line holds the same text as the plain double
        /// line, so nothing in the string itself makes it bold.
        /// </summary>
        public const string HORIZONTAL_LINE = "------------";
        public const string DOUBLE_HORIZONTAL_LINE = "============";
        public const string DOUBLE_HORIZONTAL_LINE_BOLD = "============";
    }

    static class EnumReportTypes
    {
        public const string pageByDepartment = "D";
        public const string pageByGroup = "G";
        public const string pageAccount = "A";
        public const string PAGE_BREAK = "PB";
        public const string BLANK = "B";

        public static class ReportOption
        {
            /// <summary>
            /// The options are digit strings, not ints, and ReportOptionALL and AMEStrings hold the
            /// same '0', '3' and '4'; a number must be turned into text before it can match one.
            /// </summary>
            public const string BS_DETAIL = "0";
            public const string BS_DETAIL_SUPPORTING_SCHEDULE = "3";
            public const string BS_COVER_SHEET = "4";
        }

        public static class ReportOptionALL
        {
            public const string BS_DETAIL = "0";
            public const string BS_DETAIL_SUPPORTING_SCHEDULE = "3";
            public const string BS_COVER_SHEET = "4";
        }
    }

    static class EnumReportBSAccountTypes
    {
        public const string B_S = "BS";
        public const string TITLE_TOTALS_B_S = "TBS";
        public const string HEADER = "H";
        public const string H = "H";
        public const string SH = "SH";
        public const string ST = "ST";
        public const string HORIZONTAL_LINE = "------------";
    }

    static class EnumReportNames
    {
        /// <summary>
        /// BS and BS_DETAILED hold the same name; EnumReportFileNames adds '.xml' to these texts.
        /// </summary>
        public const string BS = "BalanceSheet";
        public const string BS_DETAILED = "BalanceSheet";
        public const string BS_DETAILED_SUPPORTING_SCHEDULE = "BalanceSheetSupportingSchedule";
    }

    static class EnumReportPaths
    {
        public const string PATH_BS_DETAIL = "";
        public const string PATH_BS_DETAIL_SUPPORTING_SCHEDULE = "";
    }

    static class EnumReportFileNames
    {
        public const string BS_DETAILED = "BalanceSheet.xml";
        public const string BS_DETAILED_SUPPORTING_SCHEDULE = "BalanceSheetSupportingSchedule.xml";
    }

    static class MessagesToClient
    {
        public const string NO_BUSINESS_YEAR_END = "The business year end is not set. Please set it in the General Options.";
        public const string RUN_FOR_ASSISTANCE = "General Ledger";
        /// <summary>
        /// States the valid range of 1 to 12, the month scale of NumberConstants;
        /// PARAMETER_ERROR_START_MONTH names the parameter it refers to.
        /// </summary>
        public const string ARGUMENT_EXCEPTION_STARTING_MONTH = "The starting month must be 1 to 12.";
        public const string PARAMETER_ERROR_START_MONTH = "startMonthOfFinancialYear";
        /// <summary>
        /// TOTAL and DEPT end with a space so the following text joins cleanly: TOTAL + 'Assets'
        /// gives 'Total Assets'.
        /// </summary>
        public const string TOTAL = "Total ";
        public const string DEPT = "Department: ";
    }

    static class EnumSQLGLSetup
    {
        public const string BUSINESS_YEAR_END_DEFAULT = "12";
    }

    static class EnumReportPlaceholders
    {
        public const string ELEMENT_NAME = "\n";
    }

    static class AMEStrings
    {
        /// <summary>
        /// The three report codes match EnumReportTypes.ReportOption as text, and each fileNameFor
        /// value equals the reportXml value of the same report. With reportExtensionXml appended,
        /// 'BalanceSheetWithAccounts' gives 'BalanceSheetWithAccounts.xml'.
        /// </summary>
        public const string balanceSheetMainReport = "0";
        public const string balanceSheetSupportingScheduleReport = "3";
        public const string balanceSheetCoverSheetReport = "4";
        public const string reportExtensionXml = ".xml";
        public const string reportXmlBalanceSheet = "BalanceSheet";
        public const string reportXmlBalanceSheetWithAccounts = "BalanceSheetWithAccounts";
        public const string reportXmlBalanceSheetSupportingSchedule = "BalanceSheetSupportingSchedule";
        public const string reportXmlBalanceSheetSuppScheduleWithAccounts = "BalanceSheetSupportingScheduleWithAccounts";
        public const string fileNameForBalanceSheet = "BalanceSheet";
        public const string fileNameForBalanceSheetWithAccountsNumbers = "BalanceSheetWithAccounts";
        public const string fileNameForBalanceSheetSupportingSchedule = "BalanceSheetSupportingSchedule";
        public const string fileNameForBalanceSheetSupportingScheduleWithAccountsNumbers = "BalanceSheetSupportingScheduleWithAccounts";
        public const string textReportViewer = "Report Viewer";
    }

    static class Globals
    {
        /// <summary>
        /// alldept and deptNone are both 0, so a department id of 0 matches a test against either;
        /// specialCasesDepartmentAndAccounts.ALL_DEPARTMENTS holds the same 0 as text.
        /// </summary>
        public const long alldept = 0;
        public const long deptNone = 0;
        public const string endDateDec31 = "12";
    }

    enum PL
    {
        PL_SUMMARYA_BEGIN = 6,
        PL_SUMMARYB_END = 11
    }

    static class PageBreakEx
    {
        public const string CheckThisOption = "PB";
    }

    /// <summary>The account types of the inventory accounts in the chart of accounts.</summary>
    enum chartOfAccounts
    {
        /// <summary>
        /// The three values run consecutively from 8 to 10, so (chartOfAccounts)9 is
        /// inventoryBegin. An int outside 8 to 10 still casts but matches no member.
        /// </summary>
        inventory = 8,
        inventoryBegin = 9,
        inventoryEnd = 10
    }

    enum EnumProcessColumnStatus
    {
        /// <summary>
        /// Numbering starts at 1, so default(EnumProcessColumnStatus), which is 0, equals no
        /// member.
        /// </summary>
        Account = 1,
        Description = 2,
        Amount = 3,
        Department = 4,
        AccountID = 5,
        DepartmentID = 6
    }

    namespace Utilities
    {
        /// <summary>
        /// A second class of this name sits directly in WindowsApplication_GL. A caller gets this
        /// one by naming or importing the Utilities namespace, and both classes define COL_IDENTRY
        /// as 0.
        /// </summary>
        static class ApplicationVariables
        {
            public const int COL_IDENTRY = 0;
            // The columns of the quick credit grid, where its account and vendor handlers put them.
            public const int COL_ITEM_NUMBER = 10;
            public const int COL_CHECK_NUMBER = 11;
            public const int COL_ITEM_NUMBER_INDEX = 1;
            public const int COL_ITEM_DESC_INDEX = 6;
            public const int COL_VENDOR_INDEX = 7;
            public const int COL_AMOUNT_INDEX = 4;
            public const int COL_DEPT_INDEX = 9;
            public const string DEFAULT_CASH_ACCOUNT = "1000";
        }
    }

    static class ApplicationVariables
    {
        public const int COL_IDENTRY = 0;
        /// <summary>
        /// Both values are texts: '0.00' is a preformatted amount and '1' is an account type, and
        /// neither is a number until parsed.
        /// </summary>
        public const string HEADER_TOTAL_AMOUNT = "0.00";
        public const string ACCOUNT_TYPE_CASH = "1";
    }

    /// <summary>
    /// No member sets a value, so they count from 0 in the order written: GeneralLedger is 0 and
    /// BalanceSheetReport is 10. Inserting or reordering members shifts every later value.
    /// </summary>
    enum GLReportTypeEnum
    {
        GeneralLedger,
        CombinedGeneralLedger,
        SummarizedGeneralLedger,
        GeneralLedgerReport,
        CombinedGeneralLedgerReport,
        SummarizedGeneralLedgerReport,
        GeneralLedgerWithSubsidiaryDetailReport,
        TrialBalanceReport,
        SubsidiaryDetailReport,
        IncomeStatementReport,
        BalanceSheetReport
    }

    static class VariousMethodsAndFunctions
    {
        public static class specialCasesDepartmentAndAccounts
        {
            /// <summary>
            /// Department choices held as text. UNASSIGNED_DEPART is the same '12345' as
            /// VeltaTec.UNASSIGN_DEPARTMENTID, and the display texts keep spaces inside their
            /// brackets.
            /// </summary>
            public const string ALL_DEPARTMENTS = "0";
            public const string ALL_DEPARTMENTS_DISPLAY_PL = "[ Consolidated ]";
            public const string PER_DEPARTMENT = "-2";
            public const string PER_DEPARTMENT_DISPLAY_PL = "[ Each Department ]";
            public const string BALANCE_SHEET = "-1";
            public const string BALANCE_SHEET_DISPLAY = "[ Un-Assigned ]";
            public const string UNASSIGNED_DEPART = "12345";
        }

        public static class Attributes
        {
            public const string ID = "id";
            public const string COLUMN_1 = "departmentID";
            public const string COLUMN_2 = "departmentName";
            public const string DEPARTMENT_ID = "departmentID";
            public const string DEPARTMENT_NAME = "departmentName";
        }

        public static class Reports
        {
            public const string STATEMENT_OF_REVENUES_AND_EXPENSES = "Statement of Revenues and Expenses";
        }

        public static class Navigation
        {
            public const string REPORT_NEW = "Screen Preview";               // what frmReportPL12MonthNew prints
        }

        public static class Messages
        {
            public const string ROA_EMPTY = "Please set up the chart of accounts first.";
        }
    }

    static class GLSQLConstants
    {
        /// <summary>
        /// Each name has a lower-camel form and a _CAPS form with a capital first letter.
        /// VENDOR_NAME_CAPS holds 'VendorDesc', not a text ending in Name.
        /// </summary>
        public const string ACCOUNT_NUMBER = "accountNumber";
        public const string ACCOUNT_NAME = "accountName";
        public const string ACCOUNT_NUMBER_CAPS = "AccountNumber";
        public const string ACCOUNT_NAME_CAPS = "AccountName";
        public const string VENDOR_ID_CAPS = "VendorId";
        public const string VENDOR_NAME_CAPS = "VendorDesc";
        public const string DEPT_CAPS = "Department";
    }

    static class ColNames
    {
        /// <summary>
        /// ColNames.AccountNumber holds 'AccountNumber' while GLConstants.Account holds 'Account
        /// #', so the two are not interchangeable; only Description and Amount match across both
        /// classes.
        /// </summary>
        public const string AccountNumber = "AccountNumber";
        public const string Amount = "Amount";
        public const string Description = "Description";
    }

    static class GLConstants
    {
        public const string Account = "Account #";
        public const string Description = "Description";
        public const string Amount = "Amount";
        public const string Dept = "Dept #";
    }

    static class EntriesFromBankStatement
    {
        public const string ENTRY_DATE = "EntryDate";
        public const string ENTRY_REFERENCE = "Reference";
        public const string ENTRY_DEPOSIT = "Deposit";
        public const string ENTRY_UNPAID_CHECKS = "UnpaidChecks";
        public const string ENFORCED_CHECK = "Check";
        public const string EMPTY_COL = "Empty";
        public const string TOTALS_DESC = "Totals";
        public const string SUM_OF_DEPOSIT = "SumOfDeposits";
        public const string SUM_OF_UNPAID_CHECKS = "SumOfUnpaidChecks";
    }

    static class DatabaseLogMessages
    {
        public const string FixAssetsHeaderMessage = "Fixed assets without a department:";
        public const string FixAssetsCleanMessage = "Fixed assets: nothing to repair.";
        public const string GLEntriesHeaderMessage = "GL entries without a department:";
        public const string GLEntriesCleanMessage = "GL entries: nothing to repair.";
        public const string DepartmentsHeaderMessage = "Departments:";
        public const string DepartmentsCleanMessage = "Departments: nothing to repair.";
    }

    static class CustomMessages
    {
        public const string MSG_VALIDAITION_EMPTY_FILTER_DATE_DATA_INVALIDE = "Please enter valid dates.";
        public const string MSG_PROCESS_CANNOT_COMPLETE_ACCOUNTS_ROA_EMPTY = "The process cannot complete: the chart of accounts is empty.";
        public const string MSG_INTERMOD_CAPTION = "Entries not posted";

        /// <summary>
        /// Returns the same literal on every call. Because it is a method, not a const, it can't be
        /// used where C# needs a constant, such as a case label or an attribute argument.
        /// </summary>
        public static string VALIDATE_MODULES_INTERMOD_WARNING_FUNC()
        {
            return "Some entries of the other modules are not posted to the General Ledger yet. Continue?";
        }
    }

    static class DataType
    {
        /// <summary>
        /// 'HC2' starts with 'HC', so a StartsWith test for headerAccountCredit also matches
        /// headerAccountCredit2; only an exact comparison tells them apart.
        /// </summary>
        public const string headerAccounDebit = "HD";
        public const string headerAccountCredit = "HC";
        public const string headerAccountCredit2 = "HC2";
        public const string totalAccountDebit = "TD";
        public const string totalAccountCredit = "TC";
    }

    enum ScrollBarCommands
    {
        /// <summary>
        /// The same values, 0 and 1, as the Win32 scroll-bar commands of the same names.
        /// </summary>
        SB_LINEUP = 0,
        SB_LINEDOWN = 1
    }

    enum EnumGLBatchLedgerType
    {
        /// <summary>
        /// Starts at 1, so the enum's default of 0 is neither member.
        /// </summary>
        POSTED = 1,
        RECONCILED = 2
    }

    enum MonthEnum
    {
        /// <summary>
        /// Only January is set and the rest follow, so December is 12. (MonthEnum)date.Month names
        /// that date's month, and ToString gives the full English name, the same text as the
        /// Strings month names.
        /// </summary>
        January = 1, February, March, April, May, June, July, August, September, October, November, December
    }

    static class GeneralLedgerReports
    {
        /// <summary>
        /// A const taken from the enum's position: BalanceSheetReport is 10, so this is 10, and it
        /// changes if members are added or moved before it.
        /// </summary>
        public const int BalanceSheet = (int)GLReportTypeEnum.BalanceSheetReport;
    }

    static class AMEMessages
    {
        public const string GL_Credit_Entry_No_Account_Number = "A row has no account number. Save anyway?";
    }

    enum eChartOfAccountsData
    {
        /// <summary>
        /// Values run from 0 in the order written, from AccountNumber 0 to ActiveStatus 6; moving a
        /// member changes its value and the value of every member after it.
        /// </summary>
        AccountNumber, AccountName, Description, DepartmentNumber, Balance, GroupAccounts, ActiveStatus
    }

    enum eMainVendorData
    {
        VendorID, Name, CheckName, AddressNumber, AddressLine1, AddressLine2, City, State, ZIPCode, EIN
    }

    enum eMainDepartmentData
    {
        DepartmentNumber, Description
    }

    enum eFieldsDebit
    {
        /// <summary>
        /// Counted from 0, from vendorID 0 to dept 4; these members start with lower case, unlike
        /// those of the other enums here.
        /// </summary>
        vendorID, vendorDescription, accountNumber, accountName, dept
    }

    namespace Presentation_Layer
    {
        static class ErrorMessages
        {
            /// <summary>
            /// messageBoxWarning and messageBoxWarningCurrency hold the same 'Warning'.
            /// </summary>
            public const string messageBoxWarning = "Warning";
            public const string messageBoxWarningCurrency = "Warning";
            public const string messageBoxSuccesfulCurrency = "Saved";
        }
    }
}
