/*
 * Holds one employee's record as a mutable bag of values. Every member is a public property with a
 * plain getter and setter over a private field, with no validation, conversion or change
 * notification. Values keep their C# defaults until they are assigned: null for strings, false for
 * flags, and zero for the numeric ones. The only logic is the constructor, which fills the public
 * address field with a new Address before any caller touches the object. Employee is a reference
 * type, so every holder of the same instance sees each assignment at once.
 */
namespace TorsaVan
{
    using System.Windows.Forms;

    /// <summary>
    /// Declared without an access modifier, so the class is internal and usable only inside its own
    /// assembly. Its accessors are not virtual, so a subclass could add members but could not
    /// change how these values are stored.
    /// </summary>
    class Employee
    {
        /// <summary>
        /// Backing fields like this one are private and used only by their own property. Going
        /// through the property is therefore the same as using the field directly: no accessor
        /// trims text, checks length or rejects null.
        /// </summary>
        string p_EmpID;
        public string EmpID
        {
            get
            {
                return p_EmpID;
            }
            set
            {
                p_EmpID = value;
            }
        }
        /// <summary>
        /// EmpID and EmpIDNum are stored apart, and nothing here keeps them in step. Setting EmpID
        /// to "42" leaves EmpIDNum at whatever it held, which is 0 on a fresh object, so code that
        /// needs both must assign both.
        /// </summary>
        int p_EmpIDNum;
        public int EmpIDNum
        {
            get
            {
                return p_EmpIDNum;
            }
            set
            {
                p_EmpIDNum = value;
            }
        }

        /// <summary>
        /// BusinessName1099, FID1099 and BoxNumber1099 are free text with no format rule. An empty
        /// string and null are both accepted and stay distinct, so a caller testing for "not set"
        /// should check for both.
        /// </summary>
        string p_BusinessName1099;
        public string BusinessName1099
        {
            get
            {
                return p_BusinessName1099;
            }
            set
            {
                p_BusinessName1099 = value;
            }
        }
        string p_FID1099;
        public string FID1099
        {
            get
            {
                return p_FID1099;
            }
            set
            {
                p_FID1099 = value;
            }
        }
        /// <summary>
        /// The name parts are kept separately and never combined here. MInitial is a string rather
        /// than a char, so nothing limits it to one character.
        /// </summary>
        string p_LName;
        public string LName
        {
            get
            {
                return p_LName;
            }
            set
            {
                p_LName = value;
            }
        }
        string p_FName;
        public string FName
        {
            get
            {
                return p_FName;
            }
            set
            {
                p_FName = value;
            }
        }
        string p_MInitial;
        public string MInitial
        {
            get
            {
                return p_MInitial;
            }
            set
            {
                p_MInitial = value;
            }
        }
        /// <summary>
        /// SSN and RAN are kept as text, so leading zeros and any separators survive exactly as
        /// assigned. Comparing two values compares characters, so "0012" and "12" are different
        /// values even though they read as the same number.
        /// </summary>
        string p_SSN;
        public string SSN
        {
            get
            {
                return p_SSN;
            }
            set
            {
                p_SSN = value;
            }
        }
        string p_RAN;
        public string RAN
        {
            get
            {
                return p_RAN;
            }
            set
            {
                p_RAN = value;
            }
        }
        /// <summary>
        /// No list of allowed codes is enforced for EmpType, DeptID or Class; any string, including
        /// null, is stored as given.
        /// </summary>
        string p_EmpType;
        public string EmpType
        {
            get
            {
                return p_EmpType;
            }
            set
            {
                p_EmpType = value;
            }
        }
        string p_DeptID;
        public string DeptID
        {
            get
            {
                return p_DeptID;
            }
            set
            {
                p_DeptID = value;
            }
        }
        string p_BoxNumber1099;
        public string BoxNumber1099
        {
            get
            {
                return p_BoxNumber1099;
            }
            set
            {
                p_BoxNumber1099 = value;
            }
        }
        /// <summary>
        /// The property name Class compiles because C# keywords are case-sensitive, and only the
        /// lowercase class is reserved.
        /// </summary>
        string p_Class;
        public string Class
        {
            get
            {
                return p_Class;
            }
            set
            {
                p_Class = value;
            }
        }
        /// <summary>
        /// All four date members are strings, so nothing is parsed on assignment and an invalid
        /// date is stored unchanged. Ordering them as strings matches date order only when every
        /// value uses one fixed-width, year-first layout. For example, day strings "2" and "10"
        /// sort with "10" first, because '1' comes before '2'.
        /// </summary>
        string p_DateHired;
        public string DateHired
        {
            get
            {
                return p_DateHired;
            }
            set
            {
                p_DateHired = value;
            }
        }
        string p_DateOfLastRaise;
        public string DateOfLastRaise
        {
            get
            {
                return p_DateOfLastRaise;
            }
            set
            {
                p_DateOfLastRaise = value;
            }
        }
        /// <summary>
        /// Nothing ties DateOfTermination to DateHired. Null, an empty string, or a value earlier
        /// than the hire date are all accepted.
        /// </summary>
        string p_DateOfTermination;
        public string DateOfTermination
        {
            get
            {
                return p_DateOfTermination;
            }
            set
            {
                p_DateOfTermination = value;
            }
        }
        string p_DateOfBirth;
        public string DateOfBirth
        {
            get
            {
                return p_DateOfBirth;
            }
            set
            {
                p_DateOfBirth = value;
            }
        }
        /// <summary>
        /// DirectDeposit does not gate the bank members below. Account strings and amounts can be
        /// set while this flag is false, and they keep their values when it is switched off.
        /// </summary>
        bool p_DirectDeposit;
        public bool DirectDeposit
        {
            get
            {
                return p_DirectDeposit;
            }
            set
            {
                p_DirectDeposit = value;
            }
        }
        /// <summary>
        /// Routing and account numbers are text, so leading zeros are kept; an int would drop them
        /// and turn "0012" into 12.
        /// </summary>
        string p_ABANumber;
        public string ABANumber
        {
            get
            {
                return p_ABANumber;
            }
            set
            {
                p_ABANumber = value;
            }
        }
        string p_AcctNumber;
        public string AcctNumber
        {
            get
            {
                return p_AcctNumber;
            }
            set
            {
                p_AcctNumber = value;
            }
        }
        /// <summary>
        /// CheckingAmount and SavingsAmount are whole numbers. Assigning a double needs an explicit
        /// cast, which truncates toward zero, so (int)12.75 stores 12 and (int)-0.5 stores 0.
        /// </summary>
        int p_CheckingAmount;
        public int CheckingAmount
        {
            get
            {
                return p_CheckingAmount;
            }
            set
            {
                p_CheckingAmount = value;
            }
        }
        /// <summary>
        /// The savings members are independent of the checking ones above; setting one side never
        /// changes the other.
        /// </summary>
        string p_SavingsABANumber;
        public string SavingsABANumber
        {
            get
            {
                return p_SavingsABANumber;
            }
            set
            {
                p_SavingsABANumber = value;
            }
        }
        string p_SavingsAcctNumber;
        public string SavingsAcctNumber
        {
            get
            {
                return p_SavingsAcctNumber;
            }
            set
            {
                p_SavingsAcctNumber = value;
            }
        }
        int p_SavingsAmount;
        public int SavingsAmount
        {
            get
            {
                return p_SavingsAmount;
            }
            set
            {
                p_SavingsAmount = value;
            }
        }
        /// <summary>
        /// The flags from FWT through XOLocal are separate bools that all start false, so a new
        /// Employee has every one of them off until a caller sets it. No pairing is enforced
        /// between a flag and its X-prefixed counterpart.
        /// </summary>
        bool p_FWT;
        public bool FWT
        {
            get
            {
                return p_FWT;
            }
            set
            {
                p_FWT = value;
            }
        }
        bool p_FICA;
        public bool FICA
        {
            get
            {
                return p_FICA;
            }
            set
            {
                p_FICA = value;
            }
        }
        bool p_FUTA;
        public bool FUTA
        {
            get
            {
                return p_FUTA;
            }
            set
            {
                p_FUTA = value;
            }
        }
        bool p_MED;
        public bool MED
        {
            get
            {
                return p_MED;
            }
            set
            {
                p_MED = value;
            }
        }
        bool p_SWT;
        public bool SWT
        {
            get
            {
                return p_SWT;
            }
            set
            {
                p_SWT = value;
            }
        }
        bool p_SDI;
        public bool SDI
        {
            get
            {
                return p_SDI;
            }
            set
            {
                p_SDI = value;
            }
        }
        bool p_SUI;
        public bool SUI
        {
            get
            {
                return p_SUI;
            }
            set
            {
                p_SUI = value;
            }
        }
        bool p_Local;
        public bool Local
        {
            get
            {
                return p_Local;
            }
            set
            {
                p_Local = value;
            }
        }
        bool p_OLocal;
        public bool OLocal
        {
            get
            {
                return p_OLocal;
            }
            set
            {
                p_OLocal = value;
            }
        }
        bool p_WC;
        public bool WC
        {
            get
            {
                return p_WC;
            }
            set
            {
                p_WC = value;
            }
        }
        bool p_EIC;
        public bool EIC
        {
            get
            {
                return p_EIC;
            }
            set
            {
                p_EIC = value;
            }
        }
        bool p_XFWT;
        public bool XFWT
        {
            get
            {
                return p_XFWT;
            }
            set
            {
                p_XFWT = value;
            }
        }
        bool p_XSWT;
        public bool XSWT
        {
            get
            {
                return p_XSWT;
            }
            set
            {
                p_XSWT = value;
            }
        }
        bool p_XLocal;
        public bool XLocal
        {
            get
            {
                return p_XLocal;
            }
            set
            {
                p_XLocal = value;
            }
        }
        bool p_XOLocal;
        public bool XOLocal
        {
            get
            {
                return p_XOLocal;
            }
            set
            {
                p_XOLocal = value;
            }
        }
        /// <summary>
        /// StateCode and SUICode are unrestricted strings. Nothing checks them against each other
        /// or against the SUI flag above.
        /// </summary>
        string p_StateCode;
        public string StateCode
        {
            get
            {
                return p_StateCode;
            }
            set
            {
                p_StateCode = value;
            }
        }
        string p_SUICode;
        public string SUICode
        {
            get
            {
                return p_SUICode;
            }
            set
            {
                p_SUICode = value;
            }
        }
        /// <summary>
        /// PayPeriod and FilingStatus are stored as whatever text is assigned, with no fixed set of
        /// values.
        /// </summary>
        string p_PayPeriod;
        public string PayPeriod
        {
            get
            {
                return p_PayPeriod;
            }
            set
            {
                p_PayPeriod = value;
            }
        }
        string p_FilingStatus;
        public string FilingStatus
        {
            get
            {
                return p_FilingStatus;
            }
            set
            {
                p_FilingStatus = value;
            }
        }
        /// <summary>
        /// FedExempt and StateExempt are 16-bit and hold -32,768 to 32,767. An int must be cast to
        /// assign one, and in an unchecked context (short)40000 becomes -25,536. Negative values
        /// are accepted as they are.
        /// </summary>
        short p_FedExempt;
        public short FedExempt
        {
            get
            {
                return p_FedExempt;
            }
            set
            {
                p_FedExempt = value;
            }
        }
        /// <summary>
        /// The FWT settings are stored independently, so any combination is accepted, such as both
        /// FWTFixedAmount and FWTAddOnTop being true. Whatever code reads them decides what a
        /// combination means.
        /// </summary>
        bool p_FWTFixedAmount;
        public bool FWTFixedAmount
        {
            get
            {
                return p_FWTFixedAmount;
            }
            set
            {
                p_FWTFixedAmount = value;
            }
        }
        bool p_FWTAddOnTop;
        public bool FWTAddOnTop
        {
            get
            {
                return p_FWTAddOnTop;
            }
            set
            {
                p_FWTAddOnTop = value;
            }
        }
        /// <summary>
        /// FWTValue is binary floating point, so a decimal amount such as 0.1 is held only
        /// approximately. Any rounding for display or money is left to the code that reads it.
        /// </summary>
        double p_FWTValue;
        public double FWTValue
        {
            get
            {
                return p_FWTValue;
            }
            set
            {
                p_FWTValue = value;
            }
        }
        /// <summary>
        /// FWTType is a bool, so it can hold only two states, and it defaults to false.
        /// </summary>
        bool p_FWTType;
        public bool FWTType
        {
            get
            {
                return p_FWTType;
            }
            set
            {
                p_FWTType = value;
            }
        }
        /// <summary>
        /// The SWT settings mirror the FWT ones but use their own fields, so setting an FWT member
        /// never changes its SWT counterpart.
        /// </summary>
        short p_StateExempt;
        public short StateExempt
        {
            get
            {
                return p_StateExempt;
            }
            set
            {
                p_StateExempt = value;
            }
        }
        bool p_SWTFixedAmount;
        public bool SWTFixedAmount
        {
            get
            {
                return p_SWTFixedAmount;
            }
            set
            {
                p_SWTFixedAmount = value;
            }
        }
        bool p_SWTAddOnTop;
        public bool SWTAddOnTop
        {
            get
            {
                return p_SWTAddOnTop;
            }
            set
            {
                p_SWTAddOnTop = value;
            }
        }
        double p_SWTValue;
        public double SWTValue
        {
            get
            {
                return p_SWTValue;
            }
            set
            {
                p_SWTValue = value;
            }
        }
        bool p_SWTType;
        public bool SWTType
        {
            get
            {
                return p_SWTType;
            }
            set
            {
                p_SWTType = value;
            }
        }
        /// <summary>
        /// LocalID and OLocalID are not linked to the Local and OLocal flags. An ID can be set
        /// while its flag is false, and the reverse is also accepted.
        /// </summary>
        string p_LocalID;
        public string LocalID
        {
            get
            {
                return p_LocalID;
            }
            set
            {
                p_LocalID = value;
            }
        }
        string p_OLocalID;
        public string OLocalID
        {
            get
            {
                return p_OLocalID;
            }
            set
            {
                p_OLocalID = value;
            }
        }
        /// <summary>
        /// EICAmount is text even though WCRate beside it is a double. Any arithmetic on it needs a
        /// parse by the caller, and a value that will not parse is still stored.
        /// </summary>
        string p_EICAmount;
        public string EICAmount
        {
            get
            {
                return p_EICAmount;
            }
            set
            {
                p_EICAmount = value;
            }
        }
        double p_WCRate;
        public double WCRate
        {
            get
            {
                return p_WCRate;
            }
            set
            {
                p_WCRate = value;
            }
        }
        /// <summary>
        /// The misc1 to misc4 members are independent strings that start as null. Nothing here
        /// gives them a meaning or a format.
        /// </summary>
        string p_misc1;
        public string misc1
        {
            get
            {
                return p_misc1;
            }
            set
            {
                p_misc1 = value;
            }
        }
        string p_misc2;
        public string misc2
        {
            get
            {
                return p_misc2;
            }
            set
            {
                p_misc2 = value;
            }
        }
        string p_misc3;
        public string misc3
        {
            get
            {
                return p_misc3;
            }
            set
            {
                p_misc3 = value;
            }
        }
        string p_misc4;
        public string misc4
        {
            get
            {
                return p_misc4;
            }
            set
            {
                p_misc4 = value;
            }
        }
        /// <summary>
        /// AlternateAccount is free text and is not tied to the other account numbers or to
        /// DirectDeposit.
        /// </summary>
        string p_AlternateAccount;
        public string AlternateAccount
        {
            get
            {
                return p_AlternateAccount;
            }
            set
            {
                p_AlternateAccount = value;
            }
        }
        /// <summary>
        /// ExemptTipCredit is a standalone flag that defaults to false; no other member reads it.
        /// </summary>
        bool p_ExemptTipCredit;
        public bool ExemptTipCredit
        {
            get
            {
                return p_ExemptTipCredit;
            }
            set
            {
                p_ExemptTipCredit = value;
            }
        }
        /// <summary>
        /// W2_1 to W2_10 are ten independent flags, each false on a new object. Nothing here reads
        /// them or limits how many can be true.
        /// </summary>
        bool p_W2_1;
        public bool W2_1
        {
            get
            {
                return p_W2_1;
            }
            set
            {
                p_W2_1 = value;
            }
        }
        bool p_W2_2;
        public bool W2_2
        {
            get
            {
                return p_W2_2;
            }
            set
            {
                p_W2_2 = value;
            }
        }
        bool p_W2_3;
        public bool W2_3
        {
            get
            {
                return p_W2_3;
            }
            set
            {
                p_W2_3 = value;
            }
        }
        bool p_W2_4;
        public bool W2_4
        {
            get
            {
                return p_W2_4;
            }
            set
            {
                p_W2_4 = value;
            }
        }
        bool p_W2_5;
        public bool W2_5
        {
            get
            {
                return p_W2_5;
            }
            set
            {
                p_W2_5 = value;
            }
        }
        bool p_W2_6;
        public bool W2_6
        {
            get
            {
                return p_W2_6;
            }
            set
            {
                p_W2_6 = value;
            }
        }
        bool p_W2_7;
        public bool W2_7
        {
            get
            {
                return p_W2_7;
            }
            set
            {
                p_W2_7 = value;
            }
        }
        bool p_W2_8;
        public bool W2_8
        {
            get
            {
                return p_W2_8;
            }
            set
            {
                p_W2_8 = value;
            }
        }
        bool p_W2_9;
        public bool W2_9
        {
            get
            {
                return p_W2_9;
            }
            set
            {
                p_W2_9 = value;
            }
        }
        bool p_W2_10;
        public bool W2_10
        {
            get
            {
                return p_W2_10;
            }
            set
            {
                p_W2_10 = value;
            }
        }
        /// <summary>
        /// AddCode1, AddCode2 and Memo accept any string, including null and empty, with no length
        /// limit beyond what a .NET string allows.
        /// </summary>
        string p_AddCode1;
        public string AddCode1
        {
            get
            {
                return p_AddCode1;
            }
            set
            {
                p_AddCode1 = value;
            }
        }
        string p_AddCode2;
        public string AddCode2
        {
            get
            {
                return p_AddCode2;
            }
            set
            {
                p_AddCode2 = value;
            }
        }
        string p_Memo;
        public string Memo
        {
            get
            {
                return p_Memo;
            }
            set
            {
                p_Memo = value;
            }
        }
        /// <summary>
        /// HoursPerDay is a double, so fractional values such as 7.5 are kept. Zero and negative
        /// values are also accepted.
        /// </summary>
        double p_HoursPerDay;
        public double HoursPerDay
        {
            get
            {
                return p_HoursPerDay;
            }
            set
            {
                p_HoursPerDay = value;
            }
        }
        /// <summary>
        /// Allowances and rollovers are stored as given. Nothing here adds RolloverVac to
        /// VacAllowedPerYear, so a total from 80 allowed and 16 rolled over must be computed by the
        /// reader as 96.
        /// </summary>
        double p_VacAllowedPerYear;
        public double VacAllowedPerYear
        {
            get
            {
                return p_VacAllowedPerYear;
            }
            set
            {
                p_VacAllowedPerYear = value;
            }
        }
        double p_SickAllowedPerYear;
        public double SickAllowedPerYear
        {
            get
            {
                return p_SickAllowedPerYear;
            }
            set
            {
                p_SickAllowedPerYear = value;
            }
        }
        double p_RolloverVac;
        public double RolloverVac
        {
            get
            {
                return p_RolloverVac;
            }
            set
            {
                p_RolloverVac = value;
            }
        }
        double p_RolloverSick;
        public double RolloverSick
        {
            get
            {
                return p_RolloverSick;
            }
            set
            {
                p_RolloverSick = value;
            }
        }
        /// <summary>
        /// PercentageDirectDeposit and the two Savings flags are not checked against CheckingAmount
        /// or SavingsAmount, so any mix is stored.
        /// </summary>
        bool p_PercentageDirectDeposit;
        public bool PercentageDirectDeposit
        {
            get
            {
                return p_PercentageDirectDeposit;
            }
            set
            {
                p_PercentageDirectDeposit = value;
            }
        }
        bool p_Savings1;
        public bool Savings1
        {
            get
            {
                return p_Savings1;
            }
            set
            {
                p_Savings1 = value;
            }
        }
        bool p_Savings2;
        public bool Savings2
        {
            get
            {
                return p_Savings2;
            }
            set
            {
                p_Savings2 = value;
            }
        }
        /// <summary>
        /// A public field rather than a property, so callers read, replace or assign through it
        /// directly, with no accessor in between.
        /// </summary>
        public Address address;

        /// <summary>
        /// Runs before any property can be set and fills address with a new Address. A freshly
        /// built Employee therefore already has that member populated, and callers do not need to
        /// create one first.
        /// </summary>
        public Employee()
        {
            address = new Address();
        }
    }
}
