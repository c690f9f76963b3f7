/*
 * Carries one check record as settable properties: amount, dates, account and employee ids,
 * payroll period fields and flags. The constructor gives every value a neutral start: strings are
 * empty, numbers are zero, flags are false and every date is null, so callers can fill in only
 * what they know.
 */
using System;
using System.Data.Linq.Mapping;

namespace WindowsApplication_GL.Business_Layer
{
    internal class MainCheckRegisterTable
    {
        public long id { get; set; }
        public string memoCheck { get; set; }
        public short checkType { get; set; }
        /// <summary>
        /// Nullable, so an unset check date stays null instead of becoming DateTime.MinValue.
        /// </summary>
        public DateTime? checkDate { get; set; }
        public decimal checkTotalAmount { get; set; }
        public long idCheckingAccount { get; set; }
        public string oldAccountCode { get; set; }
        public short prEntryMethod { get; set; }
        public DateTime? prBeginPeriodDate { get; set; }
        public DateTime? prEndPeriodDate { get; set; }
        /// <summary>
        /// A float, unlike the decimal money amount, so a fraction of a week such as 2.5 can be
        /// stored.
        /// </summary>
        public float prWeeksWorked { get; set; }
        public bool prDirectDeposit { get; set; }
        public bool checkVoid { get; set; }
        public DateTime? createDate { get; set; }
        public DateTime? changedDate { get; set; }
        /// <summary>
        /// Stored as text, not as a number, and it starts empty.
        /// </summary>
        public string checkNumber { get; set; }
        public long idEmployee { get; set; }
        public short userID { get; set; }
        public long postID { get; set; }
        public bool glPosted { get; set; }

        public MainCheckRegisterTable()
        {
            id = 0L;
            memoCheck = string.Empty;
            checkType = 0;
            checkDate = null;
            checkTotalAmount = 0.00m;
            idCheckingAccount = 0L;
            oldAccountCode = string.Empty;
            prEntryMethod = 0;
            prBeginPeriodDate = null;
            prEndPeriodDate = null;
            prWeeksWorked = 0;
            prDirectDeposit = false;
            checkVoid = false;
            createDate = null;
            changedDate = null;
            checkNumber = string.Empty;
            idEmployee = 0;
            userID = 0;
            postID = 0;
            glPosted = false;
        }
    }
}
