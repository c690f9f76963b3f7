/*
 * Gathers the values for a disclaimer letter: preparer details, client company details and report
 * timing. Every field is a private backing value exposed through a pass-through property, with no
 * validation or conversion between them. The constructor assigns through those setters, leaving
 * the eleven string properties empty and the nullable report date-time unset.
 */
namespace WindowsApplication_GL.Business_Layer
{
    using System;
    
    
    public class DisclaimerLetterTable
    {
        
        private string _preparerCompanyName;
        
        private string _preparerCompanyAddress;
        
        private string _preparerCompanyCityStateZipCode;
        
        private string _preparerName;
        
        private string _preparerTitle;
        
        private string _companyName;
        
        private string _companyAddress;
        
        private string _companyStateCityZipCode;
        
        private string _currenDate;
        
        private string _reportDate;
        
        private System.Nullable<System.DateTime> _reportDateTime;
        
        private string _numOfMonths;
        
        /// <summary>
        /// A reader can test reportDateTime.HasValue to see whether a date was ever assigned, while
        /// the string fields give no such signal because they already start empty.
        /// </summary>
        public DisclaimerLetterTable()
        {
            preparerCompanyName = string.Empty;
            preparerCompanyAddress = string.Empty;
            preparerCompanyCityStateZipCode = string.Empty;
            preparerName = string.Empty;
            preparerTitle = string.Empty;
            companyName = string.Empty;
            companyAddress = string.Empty;
            companyStateCityZipCode = string.Empty;
            currenDate = string.Empty;
            reportDate = string.Empty;
            reportDateTime = null;
            numOfMonths = string.Empty;
        }
        
        public string preparerCompanyName
        {
            get
            {
                return this._preparerCompanyName;
            }
            set
            {
                this._preparerCompanyName = value;
            }
        }
        
        public string preparerCompanyAddress
        {
            get
            {
                return this._preparerCompanyAddress;
            }
            set
            {
                this._preparerCompanyAddress = value;
            }
        }
        
        public string preparerCompanyCityStateZipCode
        {
            get
            {
                return this._preparerCompanyCityStateZipCode;
            }
            set
            {
                this._preparerCompanyCityStateZipCode = value;
            }
        }
        
        public string preparerName
        {
            get
            {
                return this._preparerName;
            }
            set
            {
                this._preparerName = value;
            }
        }
        
        public string preparerTitle
        {
            get
            {
                return this._preparerTitle;
            }
            set
            {
                this._preparerTitle = value;
            }
        }
        
        public string companyName
        {
            get
            {
                return this._companyName;
            }
            set
            {
                this._companyName = value;
            }
        }
        
        public string companyAddress
        {
            get
            {
                return this._companyAddress;
            }
            set
            {
                this._companyAddress = value;
            }
        }
        
        /// <summary>
        /// The order in this name, state before city, differs from the preparer's city-state-zip
        /// property; the two fields are independent and neither is derived from the other.
        /// </summary>
        public string companyStateCityZipCode
        {
            get
            {
                return this._companyStateCityZipCode;
            }
            set
            {
                this._companyStateCityZipCode = value;
            }
        }
        
        /// <summary>
        /// Stored as a string like the other dates, so it carries whatever format the caller chose;
        /// it has no link to reportDateTime.
        /// </summary>
        public string currenDate
        {
            get
            {
                return this._currenDate;
            }
            set
            {
                this._currenDate = value;
            }
        }
        
        /// <summary>
        /// reportDate and reportDateTime are separate fields: setting one does not update the
        /// other, so code that fills the letter must keep them consistent itself.
        /// </summary>
        public string reportDate
        {
            get
            {
                return this._reportDate;
            }
            set
            {
                this._reportDate = value;
            }
        }
        
        /// <summary>
        /// Nullable so the absence of a date can be told apart from DateTime.MinValue, which a
        /// plain DateTime field would default to.
        /// </summary>
        public System.Nullable<System.DateTime> reportDateTime
        {
            get
            {
                return this._reportDateTime;
            }
            set
            {
                this._reportDateTime = value;
            }
        }
        
        /// <summary>
        /// The month count is a string, so a value such as "12" is kept as text and must be parsed
        /// by the caller before any arithmetic.
        /// </summary>
        public string numOfMonths
        {
            get
            {
                return this._numOfMonths;
            }
            set
            {
                this._numOfMonths = value;
            }
        }
    }
}
