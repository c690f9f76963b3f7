/*
 * Holds one employee record as public fields with no behavior. Text fields start as empty strings,
 * so readers need no null check unless null is assigned. The four dates are nullable, so a missing
 * date stays null rather than becoming a default date.
 */
using System;

namespace TorsaVan
{
    /// <summary>
    /// One PR_EmployeeInfo row as DataUtilities.getEmployeeInfo copies it.
    /// </summary>
    class EmployeeInfo
    {
        /// <summary>
        /// This numeric id is separate from the EmpID text field below, and nothing here keeps the
        /// two in step.
        /// </summary>
        public long id;
        public string EmpID = "";
        public string LName = "";
        public string FName = "";
        public string MInitial = "";
        public string SSN = "";
        /// <summary>
        /// Defaults to 0 when unset. The DataUtilities pay queries skip employees whose stored
        /// EmpType is 3.
        /// </summary>
        public short EmpType;
        public int DeptID;
        public short Class;
        public DateTime? DateHired;
        public DateTime? DateOfLastRaise;
        public DateTime? DateOfTermination;
        public DateTime? DateOfBirth;
        public bool DirectDeposit;
        /// <summary>
        /// Plain bools, so each flag reads false until it is assigned.
        /// </summary>
        public bool FWT, FICA, FUTA, MED, SWT, SDI, SUI, Local, OLocal, WC, EIC;
        public bool XFWT, XSWT, XLocal, XOLocal;
        public short PayPeriod;
        public short FedExempt;
        public short FWTFixedAmount;
        public int FWTValue;
        public short FWTType;
        public short StateExempt;
        public short SWTFixedAmount;
        public int SWTValue;
        public short SWTType;
        public long LocalID;
        public long OLocalID;
        public int EICAmount;
        public int WCRate;
        public long AlternateAccount;
        public bool ExemptTipCredit;
        public bool W2_1, W2_2, W2_3;
        public string AddCode1 = "";
        public string AddCode2 = "";
        public string Memo = "";
        public bool Male;
        public string StateCode = "";
        public string StateOtherCode = "";
        public string SUICode = "";
        public long idAddress;
        public string BusinessName = "";
        public string FederalID = "";
        public short FederalMaritalStatus;
        public short StateMaritalStatus;
        public string BoxFor1099 = "";
        public int EmployeeFlagInfo;
    }
}
