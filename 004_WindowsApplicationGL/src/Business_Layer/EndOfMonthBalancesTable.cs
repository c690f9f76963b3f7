/*
 * Holds one row of amounts keyed by an optional date and two long identifiers, with credit and
 * debit kept as separate decimal values and no logic beyond plain get/set pairs.
 */
namespace WindowsApplication_GL.Business_Layer
{
    using System;
    
    
    internal class EndOfMonthBalancesTable
    {
        
        private System.Nullable<System.DateTime> _entryDate;
        
        private decimal _creditAmount;
        
        private decimal _debitAmount;
        
        private long _idCOA;
        
        private long _idDept;
        
        /// <summary>
        /// Amounts and identifiers start at 0 and the date at null, so an unfilled row can be
        /// recognised by entryDate lacking a value; a 0 identifier is only the default, not a
        /// checked key.
        /// </summary>
        public EndOfMonthBalancesTable()
        {
            entryDate = null;
            creditAmount = 0;
            debitAmount = 0;
            idCOA = 0;
            idDept = 0;
        }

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
        
        /// <summary>
        /// Credit and debit are stored apart rather than as one signed balance; decimal keeps
        /// amounts such as 0.10 exact, so summing many rows introduces no binary rounding.
        /// </summary>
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
        
        public long idCOA
        {
            get
            {
                return this._idCOA;
            }
            set
            {
                this._idCOA = value;
            }
        }
        
        public long idDept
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
    }
}
