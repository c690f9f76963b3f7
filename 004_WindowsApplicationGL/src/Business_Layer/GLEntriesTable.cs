/*
 * Holds one entry row: separate credit and debit decimal amounts, a long chart-of-accounts
 * identifier and an optional entry date, all as plain get/set pairs.
 */
namespace WindowsApplication_GL.Business_Layer
{
    using System;
    
    
    public class GLEntriesTable
    {
        
        private decimal _creditAmount;
        
        private decimal _debitAmount;
        
        private long _idChartOfAccounts;
        
        private System.Nullable<System.DateTime> _entryDate;
        
        /// <summary>
        /// A new entry starts with both amounts and the account identifier at 0 and no date;
        /// nothing here enforces that only one of credit or debit is non-zero.
        /// </summary>
        public GLEntriesTable()
        {
            creditAmount = 0;
            debitAmount = 0;
            idChartOfAccounts = 0;
            entryDate = null;
        }
        
        public decimal creditAmount
        {
            get
            {
                return this._creditAmount;
            }
            set
            {
                this._creditAmount = value;
            }
        }
        
        public decimal debitAmount
        {
            get
            {
                return this._debitAmount;
            }
            set
            {
                this._debitAmount = value;
            }
        }
        
        public long idChartOfAccounts
        {
            get
            {
                return this._idChartOfAccounts;
            }
            set
            {
                this._idChartOfAccounts = value;
            }
        }
        
        /// <summary>
        /// Nullable, so an entry without a date reads as null instead of DateTime.MinValue, and
        /// HasValue tells the two apart.
        /// </summary>
        public System.Nullable<System.DateTime> entryDate
        {
            get
            {
                return this._entryDate;
            }
            set
            {
                this._entryDate = value;
            }
        }
    }
}
