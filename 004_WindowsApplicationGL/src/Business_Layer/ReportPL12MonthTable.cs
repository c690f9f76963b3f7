/*
 * Holds one row of a twelve-month profit-and-loss report: an account's identity, an entry date
 * with credit and debit amounts, twelve month name, amount and total triples with string forms of
 * the amounts, and report header and footer settings. The constructor sets every string to empty,
 * every number to zero and every date to null, so report binding never meets a null string. The +
 * and - operators combine only the twelve monthly totals of two rows. They return a new row whose
 * other fields keep those constructor defaults, so they can be chained to build or net subtotals.
 */
using System;
using System.Data.Linq.Mapping;

namespace WindowsApplication_GL.Business_Layer
{
    public class ReportPL12MonthTable
    {
        public float accountNumber { get; set; }
        public string accountName { get; set; }
        public string accountType { get; set; }
        public float consolidateThru { get; set; }
        /// <summary>
        /// The three dates are nullable and start as null, so code that reads them must handle a
        /// missing value.
        /// </summary>
        public DateTime? startDateEntered { get; set; }
        public DateTime? endDateEntered { get; set; }
        public DateTime? entryDate { get; set; }
        /// <summary>
        /// Both amounts are decimal and start at 0M. Nothing in this class nets credit against
        /// debit.
        /// </summary>
        public decimal creditAmount { get; set; }
        public decimal debitAmount { get; set; }

        public long idChartOfAccounts { get; set; }
        /// <summary>
        /// The constructor does not assign this, but it still starts at 0, the default for long.
        /// </summary>
        public long idDept { get; set; }
        public string deptStr { get; set; }

        /// <summary>
        /// Each of the twelve months has a Name, Amount and Totals member. Only Totals takes part
        /// in + and -, so a result row has an empty Name and a zero Amount for every month.
        /// </summary>
        public string month1Name { get; set; }
        public decimal month1Amount { get; set; }
        public decimal month1Totals { get; set; }

        public string month2Name { get; set; }
        public decimal month2Amount { get; set; }
        public decimal month2Totals { get; set; }

        public string month3Name { get; set; }
        public decimal month3Amount { get; set; }
        public decimal month3Totals { get; set; }

        public string month4Name { get; set; }
        public decimal month4Amount { get; set; }
        public decimal month4Totals { get; set; }

        public string month5Name { get; set; }
        public decimal month5Amount { get; set; }
        public decimal month5Totals { get; set; }

        public string month6Name { get; set; }
        public decimal month6Amount { get; set; }
        public decimal month6Totals { get; set; }

        public string month7Name { get; set; }
        public decimal month7Amount { get; set; }
        public decimal month7Totals { get; set; }

        public string month8Name { get; set; }
        public decimal month8Amount { get; set; }
        public decimal month8Totals { get; set; }

        public string month9Name { get; set; }
        public decimal month9Amount { get; set; }
        public decimal month9Totals { get; set; }

        public string month10Name { get; set; }
        public decimal month10Amount { get; set; }
        public decimal month10Totals { get; set; }

        public string month11Name { get; set; }
        public decimal month11Amount { get; set; }
        public decimal month11Totals { get; set; }

        public string month12Name { get; set; }
        public decimal month12Amount { get; set; }
        /// <summary>
        /// The twelfth triple is the last one the operators handle. Adding a thirteenth month would
        /// need new members here, in the constructor and in both operators.
        /// </summary>
        public decimal month12Totals { get; set; }

        /// <summary>
        /// These strings are never derived from the decimal fields in this class. They stay empty
        /// until a caller formats and assigns them.
        /// </summary>
        public string endingDateStr { get; set; }
        public string month1AmountStr { get; set; }
        public string month2AmountStr { get; set; }
        public string month3AmountStr { get; set; }
        public string month4AmountStr { get; set; }
        public string month5AmountStr { get; set; }
        public string month6AmountStr { get; set; }
        public string month7AmountStr { get; set; }
        public string month8AmountStr { get; set; }
        public string month9AmountStr { get; set; }
        public string month10AmountStr { get; set; }
        public string month11AmountStr { get; set; }
        public string month12AmountStr { get; set; }

        /// <summary>
        /// These fields describe the report as a whole rather than the account, yet every row
        /// carries its own copy. showPageCount starts false.
        /// </summary>
        public string businessName { get; set; }
        public string preparedBy { get; set; }
        public string closingStatement { get; set; }
        public string reportName { get; set; }
        public string dateAndTime { get; set; }
        public bool showPageCount { get; set; }
        public string pageOptions { get; set; }

        /// <summary>
        /// The constructor gives every field a defined starting value. The operators depend on this
        /// for all fields outside the monthly totals.
        /// </summary>
        public ReportPL12MonthTable()
        {

            this.accountNumber = 0;
            this.accountName = string.Empty;
            this.accountType = string.Empty;
            this.consolidateThru = 0;
            this.startDateEntered = null;
            this.endDateEntered = null;
            this.entryDate = null;
            this.creditAmount = 0M;
            this.debitAmount = 0M;

            // idDept is not listed here, but it still starts at 0 because it is a long.
            this.idChartOfAccounts = 0;
            this.deptStr = string.Empty;

            month1Name = string.Empty;
            month1Amount = 0M;
            month1Totals = 0M;

            month2Name = string.Empty;
            month2Amount = 0M;
            month2Totals = 0M;

            month3Name = string.Empty;
            month3Amount = 0M;
            month3Totals = 0M;

            month4Name = string.Empty;
            month4Amount = 0M;
            month4Totals = 0M;

            month5Name = string.Empty;
            month5Amount = 0M;
            month5Totals = 0M;

            month6Name = string.Empty;
            month6Amount = 0M;
            month6Totals = 0M;

            month7Name = string.Empty;
            month7Amount = 0M;
            month7Totals = 0M;

            month8Name = string.Empty;
            month8Amount = 0M;
            month8Totals = 0M;

            month9Name = string.Empty;
            month9Amount = 0M;
            month9Totals = 0M;

            month10Name = string.Empty;
            month10Amount = 0M;
            month10Totals = 0M;

            month11Name = string.Empty;
            month11Amount = 0M;
            month11Totals = 0M;

            month12Name = string.Empty;
            month12Amount = 0M;
            month12Totals = 0M;

            endingDateStr = string.Empty;
            month1AmountStr = string.Empty;
            month2AmountStr = string.Empty;
            month3AmountStr = string.Empty;
            month4AmountStr = string.Empty;
            month5AmountStr = string.Empty;
            month6AmountStr = string.Empty;
            month7AmountStr = string.Empty;
            month8AmountStr = string.Empty;
            month9AmountStr = string.Empty;
            month10AmountStr = string.Empty;
            month11AmountStr = string.Empty;
            month12AmountStr = string.Empty;

            this.businessName = string.Empty;
            this.preparedBy = string.Empty;
            this.closingStatement = string.Empty;
            this.reportName = string.Empty;
            this.dateAndTime = string.Empty;
            this.showPageCount = false;
            this.pageOptions = string.Empty;
        }
        /// <summary>
        /// Adds the two rows month by month. For example, month1Totals of 100.50 and 20.25 gives
        /// 120.75, and the same happens for each of the other eleven months. A null operand throws
        /// NullReferenceException as soon as one of its fields is read. A decimal sum beyond the
        /// decimal range throws OverflowException.
        /// </summary>
        public static ReportPL12MonthTable operator +(ReportPL12MonthTable pl1, 
                                                               ReportPL12MonthTable pl2)
        {
            // The operator builds a new instance, so neither operand is changed. Because of this,
            // `a += b` rebinds a to a row that keeps only the summed totals and loses a's account
            // name, number and other fields.
            ReportPL12MonthTable sum = new ReportPL12MonthTable();
            sum.month1Totals = pl1.month1Totals + pl2.month1Totals;
            sum.month2Totals = pl1.month2Totals + pl2.month2Totals;
            sum.month3Totals = pl1.month3Totals + pl2.month3Totals;
            sum.month4Totals = pl1.month4Totals + pl2.month4Totals;
            sum.month5Totals = pl1.month5Totals + pl2.month5Totals;
            sum.month6Totals = pl1.month6Totals + pl2.month6Totals;
            sum.month7Totals = pl1.month7Totals + pl2.month7Totals;
            sum.month8Totals = pl1.month8Totals + pl2.month8Totals;
            sum.month9Totals = pl1.month9Totals + pl2.month9Totals;
            sum.month10Totals = pl1.month10Totals + pl2.month10Totals;
            sum.month11Totals = pl1.month11Totals + pl2.month11Totals;
            sum.month12Totals = pl1.month12Totals + pl2.month12Totals;

            return (sum);
        }
        /// <summary>
        /// Subtracts pl2 from pl1 month by month, so operand order matters. For example,
        /// month3Totals of 100 minus 120 gives -20, and negative results are kept as they are. The
        /// null and overflow behaviour is the same as for +.
        /// </summary>
        public static ReportPL12MonthTable operator -(ReportPL12MonthTable pl1, 
                                                               ReportPL12MonthTable pl2)
        {
            // As with +, the result is a fresh row, and only its twelve Totals members differ from
            // the constructor defaults.
            ReportPL12MonthTable sum = new ReportPL12MonthTable();
            sum.month1Totals = pl1.month1Totals - pl2.month1Totals;
            sum.month2Totals = pl1.month2Totals - pl2.month2Totals;
            sum.month3Totals = pl1.month3Totals - pl2.month3Totals;
            sum.month4Totals = pl1.month4Totals - pl2.month4Totals;
            sum.month5Totals = pl1.month5Totals - pl2.month5Totals;
            sum.month6Totals = pl1.month6Totals - pl2.month6Totals;
            sum.month7Totals = pl1.month7Totals - pl2.month7Totals;
            sum.month8Totals = pl1.month8Totals - pl2.month8Totals;
            sum.month9Totals = pl1.month9Totals - pl2.month9Totals;
            sum.month10Totals = pl1.month10Totals - pl2.month10Totals;
            sum.month11Totals = pl1.month11Totals - pl2.month11Totals;
            sum.month12Totals = pl1.month12Totals - pl2.month12Totals;

            return (sum);
        }
    }
}
