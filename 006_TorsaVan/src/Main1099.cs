using System.Collections.Generic;

namespace TorsaVan
{
    /// <summary>
    /// One Main_1099 row as the e-file builders read it: amounts as float, every box as text
    /// ("" for an empty box), plus the recipient id and the state boxes of the form.
    /// </summary>
    class Main1099
    {
        public long id;
        public int Year;
        public long VendorID;
        public string Type1099 = "";
        public string BoxNumber = "";
        public bool Void;
        public bool Corrected;
        public float TotalAmount;
        public float FederalAmount;
        public float VendorBoxAmount;
        public bool Payroll;
        public string Field1 = "";
        public string Field2 = "";
        public string Field3 = "";
        public string Field4 = "";
        public string Field5 = "";
        public string Field6 = "";
        public string Field7 = "";
        public string Field8 = "";
        public string Field9 = "";
        public string Field10 = "";
        public string Field11 = "";
        public string Field12 = "";
        public string Field13 = "";
        public string Field14 = "";
        public string Field15 = "";
        public string Field16 = "";
        public string Field17 = "";
        public string Field18 = "";
        public string Field19 = "";
        public string Field20 = "";
        public string Field21 = "";
        public string Field22 = "";
        public string Field23 = "";
        public string Field24 = "";
        public string Field25 = "";
        public string Field26 = "";
        public string Field27 = "";
        public string Field28 = "";
        public string Field29 = "";
        public string Field30 = "";
        public string Field31 = "";
        public string Field32 = "";
        public string Field33 = "";
        public string Field34 = "";
        public string Field35 = "";
        public string Field36 = "";
        /// <summary>
        /// The recipient (vendor or, for payroll rows, employee) the state lists are keyed by.
        /// </summary>
        public long EmployeeDemoID;
        public long? RecipientsId;
        /// <summary>
        /// The state codes filled in the form's state boxes (for a 1099-R without any: null).
        /// </summary>
        public List<string> State;
        /// <summary>
        /// The state income box of MISC and NEC; null when it is empty.
        /// </summary>
        public string State_Income;
    }
}
