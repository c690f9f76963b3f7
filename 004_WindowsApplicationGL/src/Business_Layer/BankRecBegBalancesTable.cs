/*
 * Carries an opening balance for an account string with a year, a month and created, changed and
 * as-of dates. It is only a data holder and does no checking or computing.
 */
using System;
using System.Data.SqlServerCe;
using System.Data.Linq.Mapping;

namespace WindowsApplication_GL.Business_Layer
{
    public class BankRecBegBalancesTable
    {
        /// <summary>
        /// A new instance has zero balance, year and month, an empty account string and null dates;
        /// nothing stops month from staying 0 or going outside 1 to 12.
        /// </summary>
        public BankRecBegBalancesTable()
        {
            openingBalances = 0;
            year = 0;
            month = 0;
            accountNumbers = string.Empty;
            dateCreated = null;
            dateChanged = null;
            asOfDate = null;

        }

        private decimal _openingBalances;
        public decimal openingBalances
        {
            get
            {
                return this._openingBalances;
            }
            set
            {
                this._openingBalances = value;
            }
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

        /// <summary>
        /// Unlike the other balance classes, the account is kept as a string, so matching it
        /// against numeric account fields needs a conversion.
        /// </summary>
        private string _accountNumbers;
        public string accountNumbers
        {
            get
            {
                return this._accountNumbers;
            }
            set
            {
                this._accountNumbers = value;
            }
        }

        private DateTime? _dateCreated;
        public DateTime? dateCreated
        {
            get
            {
                return this._dateCreated;
            }
            set
            {
                this._dateCreated = value;
            }
        }

        private DateTime? _dateChanged;
        public DateTime? dateChanged
        {
            get
            {
                return this._dateChanged;
            }
            set
            {
                this._dateChanged = value;
            }
        }

        /// <summary>
        /// Nullable like the other two dates; null means no as-of date has been set.
        /// </summary>
        private DateTime? _asOfDate;
        public DateTime? asOfDate
        {
            get
            {
                return this._asOfDate;
            }
            set
            {
                this._asOfDate = value;
            }
        }
    }
}
