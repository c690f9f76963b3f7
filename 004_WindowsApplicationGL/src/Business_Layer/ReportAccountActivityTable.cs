/*
 * Holds the values for one row of an account activity report: the account, an entry's date, check
 * number, description and department, its debit and credit amounts, and report-wide header and
 * footer settings. The constructor resets every field to empty, zero, false or null.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    class ReportAccountActivityTable
    {
        public float accountNumber { get; set; }

        public string subTitle { get; set; }
        public string accountName { get; set; }

        /// <summary>
        /// Nullable, so an entry can have no date; the constructor leaves it null, and the text
        /// form is kept apart in dateEntryStr.
        /// </summary>
        public DateTime? dateEntry { get; set; }
        public string checkNumber { get; set; }
        public string description { get; set; }
        public string dateEntryStr { get; set; }

        public string deptStr { get; set; }
        public long idDept { get; set; }
        public string deptStrInfo { get; set; }

        /// <summary>
        /// Text forms of the amounts, set separately from the decimal fields below; nothing in this
        /// class keeps the two in step.
        /// </summary>
        public string debitAmountStr { get; set; }
        public string creditAmountStr { get; set; }

        public decimal creditAmount { get; set; }
        public decimal debitAmount { get; set; }


        /// <summary>
        /// Report-level settings, stored on each instance rather than shared.
        /// </summary>
        public string businessName { get; set; }
        public string preparedBy { get; set; }
        public string closingStatement { get; set; }
        public string dateAndTime { get; set; }
        public bool showPageCount { get; set; }
        public string pageOptions { get; set; }
        public string type { get; set; }

        /// <summary>
        /// Leaves no string null, so callers can read any text field without a null check.
        /// </summary>
        public ReportAccountActivityTable()
        {
            accountNumber = 0;
            subTitle = string.Empty;
            type = string.Empty;
            


            accountName = string.Empty;
            checkNumber = string.Empty;
            description = string.Empty;
            deptStr = string.Empty;
            deptStrInfo =string.Empty;
            idDept = 0;
            debitAmountStr = string.Empty;
            creditAmountStr = string.Empty;
            dateEntry = null;
            dateEntryStr = string.Empty;

            creditAmount = 0;
            debitAmount = 0;

            businessName = string.Empty;
            preparedBy = string.Empty;
            closingStatement = string.Empty;
            dateAndTime = string.Empty;
            showPageCount = false;
            pageOptions = string.Empty;
        }
    }
}
