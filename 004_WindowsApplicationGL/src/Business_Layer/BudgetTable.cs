/*
 * Holds one budget amount for an account and department in a given year and month. The read-only
 * properties reshape that row for budget reports. The month drives everything: month 0 marks an
 * annual budget. Otherwise the monthly amount shows up in just the one matching budgetNN column.
 */
using System;
using System.Data.Linq.Mapping;
using System.Data.Linq;

namespace WindowsApplication_GL.Business_Layer
{
    class BudgetTable
    {
        /// <summary>
        /// Every number starts at zero, so a new row counts as an annual, company-wide budget until
        /// month and idDept are set.
        /// </summary>
        public BudgetTable()
        {
            year = 0;
            month = 0;
            yearlyAmount = 0;
            monthlyAmount = 0;
            idCoa = 0;
            idDept = 0;
            id = 0;
        }

        private int _year;
        public int year
        {
            get
            {
                return this._year;
            }
            set
            {
                this._year = value;
            }
        }

        private int _month;
        public int month
        {
            get
            {
                return this._month;
            }
            set
            {
                this._month = value;
            }
        }

        private decimal _yearlyAmount;
        public decimal yearlyAmount
        {
            get
            {
                return this._yearlyAmount;
            }
            set
            {
                this._yearlyAmount = value;
            }
        }

        private decimal _monthlyAmount;
        public decimal monthlyAmount
        {
            get
            {
                return this._monthlyAmount;
            }
            set
            {
                this._monthlyAmount = value;
            }
        }

        private Int64 _idCoa;
        public Int64 idCoa
        {
            get
            {
                return this._idCoa;
            }
            set
            {
                this._idCoa = value;
            }
        }

        /// <summary>
        /// Zero here is what the type property reads as a company budget rather than a department
        /// one.
        /// </summary>
        private Int64 _idDept;
        public Int64 idDept
        {
            get
            {
                return this._idDept;
            }
            set
            {
                this._idDept = value;
            }
        }

        private Int64 _id;
        public Int64 id
        {
            get
            {
                return this._id;
            }
            set
            {
                this._id = value;
            }
        }

        /// <summary>
        /// The budget comparative report reads a budget row by kind and months: "-1" an annual
        /// budget (no month), "-2" a monthly budget of the company, "-3" a monthly budget of a
        /// department; From and To are its month, and budget01..budget12 its amount in that month.
        /// </summary>
        public string type { get { return month == 0 ? "-1" : (idDept == 0 ? "-2" : "-3"); } }
        /// <summary>
        /// From and To both equal the month, so each row spans exactly one month.
        /// </summary>
        public int From { get { return month; } }
        public int To { get { return month; } }
        /// <summary>
        /// Each column returns the monthly amount only when the month matches. For month 3 and an
        /// amount of 500, budget03 is 500 and the other eleven are 0, and with idDept 0 the type is
        /// "-2".
        /// </summary>
        public decimal budget01 { get { return month == 1 ? monthlyAmount : 0; } }
        public decimal budget02 { get { return month == 2 ? monthlyAmount : 0; } }
        public decimal budget03 { get { return month == 3 ? monthlyAmount : 0; } }
        public decimal budget04 { get { return month == 4 ? monthlyAmount : 0; } }
        public decimal budget05 { get { return month == 5 ? monthlyAmount : 0; } }
        public decimal budget06 { get { return month == 6 ? monthlyAmount : 0; } }
        public decimal budget07 { get { return month == 7 ? monthlyAmount : 0; } }
        public decimal budget08 { get { return month == 8 ? monthlyAmount : 0; } }
        public decimal budget09 { get { return month == 9 ? monthlyAmount : 0; } }
        public decimal budget10 { get { return month == 10 ? monthlyAmount : 0; } }
        public decimal budget11 { get { return month == 11 ? monthlyAmount : 0; } }
        /// <summary>
        /// For month 0, the annual case, all twelve columns are 0 and the amount is only in
        /// yearlyAmount; yearMonth then falls back to January.
        /// </summary>
        public decimal budget12 { get { return month == 12 ? monthlyAmount : 0; } }
        /// <summary>The budget's year and month (January for an annual budget), as the older budget statement reads it.</summary>
        public DateTime yearMonth { get { return new DateTime(year, month == 0 ? 1 : month, 1); } }
    }
}
