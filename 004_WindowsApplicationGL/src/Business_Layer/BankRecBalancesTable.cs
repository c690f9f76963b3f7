/*
 * Holds one account's opening balance for a year, plus created and changed timestamps and a
 * delete-history reference, as a plain property bag with no logic.
 */
using System;
using System.Linq;
using System.Data.SqlServerCe;
using System.Data.Linq.Mapping;

using System.Data.Linq;
using System.Data.Common;
using System.Data.Odbc;
using System.Data.SqlClient;
using System.Windows.Forms;


namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// Each property just stores and returns its backing field, so an instance holds exactly what
    /// was assigned to it.
    /// </summary>
    public class BankRecBalancesTable
    {
        private int _year;
        public int year
        {
            get { return this._year; }
            set { this._year = value; }
        }
        
        /// <summary>
        /// Stays null until assigned, so readers must check HasValue before using either timestamp.
        /// </summary>
        private System.Nullable<System.DateTime> _createdDate;
        public System.Nullable<System.DateTime> createdDate
        {
            get { return this._createdDate; }
            set { this._createdDate = value; }
        }

        private System.Nullable<System.DateTime> _changedDate;
        public System.Nullable<System.DateTime> changedDate
        {
            get { return this._changedDate; }
            set { this._changedDate = value; }
        }
        
        
        private long _idCOA;
        public long idCOA
        {
            get { return this._idCOA; }
            set { this._idCOA = value; }
        }

        private float _accountNumber;
        public float accountNumber
        {
            get { return this._accountNumber; }
            set { this._accountNumber = value; }
        }

        private string _accountName;
        public string accountName
        {
            get { return this._accountName; }
            set { this._accountName = value; }
        }


        private decimal _openingBalances;
        public decimal openingBalances
        {
            get { return this._openingBalances; }
            set { this._openingBalances = value; }
        }

        private long _idMainDeleteHistory;
        public long idMainDeleteHistory
        {
            get { return this._idMainDeleteHistory; }
            set { this._idMainDeleteHistory = value; }
        }

        private string _from;
        public string from
        {
            get { return this._from; }
            set { this._from = value; }
        }

        /// <summary>
        /// Sets every member to a known default: zero numbers, empty strings and null dates, so a
        /// new row never has a null string.
        /// </summary>
        public BankRecBalancesTable()
        {
            this.year = 0;
            this.createdDate = null;
            this.idCOA = 0;
            this.accountNumber = 0;
            this.accountName = String.Empty;
            this.openingBalances = 0;

            this.idMainDeleteHistory = 0;
            this.changedDate = null;
            this.from = String.Empty;
        }

    }
}
