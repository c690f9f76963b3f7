/*
 * Holds one row for a bank reconciliation print: account number and name, a processed date as text
 * and as a nullable DateTime, and a directory name. It has no logic of its own.
 */
using System;
using System.Data.Linq.Mapping;
using System.Data.Linq;

namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// Declared without an access modifier, so it is internal and only visible inside this
    /// assembly.
    /// </summary>
    class BankRecPrintingTable
    {
        public BankRecPrintingTable()
        {
            this.accountNumber = string.Empty;
            this.accountName = string.Empty;
            this.dateProcessed = string.Empty;
            this.dateProcessedBack = null;
            this.directoryName = string.Empty;
        }

        private string _accountNumber;
        public string accountNumber
        {
            get
            {
                return this._accountNumber;
            }
            set
            {
                this._accountNumber = value;
            }
        }

        private string _accountName;
        public string accountName
        {
            get
            {
                return this._accountName;
            }
            set
            {
                this._accountName = value;
            }
        }

        /// <summary>
        /// The processed date is held twice: as text here and as a nullable DateTime below. The
        /// constructor sets the text to empty and the DateTime to null, and nothing keeps the two
        /// in step.
        /// </summary>
        private string _dateProcessed;
        public string dateProcessed
        {
            get
            {
                return this._dateProcessed;
            }
            set
            {
                this._dateProcessed = value;
            }
        }

          private DateTime? _dateProcessedBack;
          public DateTime? dateProcessedBack
          {
              get
              {
                  return this._dateProcessedBack;
              }
              set
              {
                  this._dateProcessedBack = value;
              }
          }

        private string _directoryName;
        public string directoryName
        {
            get
            {
                return this._directoryName;
            }
            set
            {
                this._directoryName = value;
            }
        }
    }
}
