/*
 * Holds the text for a report cover sheet as six independent string properties, each backed by a
 * private field with no validation or formatting. The constructor routes every initial value
 * through the public setters, so a new instance starts with all six set to empty strings rather
 * than null.
 */
namespace WindowsApplication_GL.Business_Layer
{
    public class CoverSheetTable
    {
        
        private string _coverSheetTitle;
        
        private string _companyName;
        
        private string _companyAddress;
        
        private string _companyCityStateZip;
        
        private string _reportDate;
        
        private string _preparedBy;
        
        /// <summary>
        /// Starting every field at string.Empty lets callers concatenate or bind the values without
        /// null checks; only an explicit null assignment afterwards can make a property return
        /// null.
        /// </summary>
        public CoverSheetTable()
        {
            coverSheetTitle = string.Empty;
            companyName = string.Empty;
            companyAddress = string.Empty;
            companyCityStateZip = string.Empty;
            reportDate = string.Empty;
            preparedBy = string.Empty;
        }
        
        public string coverSheetTitle
        {
            get
            {
                return this._coverSheetTitle;
            }
            set
            {
                this._coverSheetTitle = value;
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
        
        public string companyCityStateZip
        {
            get
            {
                return this._companyCityStateZip;
            }
            set
            {
                this._companyCityStateZip = value;
            }
        }
        
        /// <summary>
        /// The report date is kept as text, so any date formatting must be done before it is
        /// assigned here.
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
        
        public string preparedBy
        {
            get
            {
                return this._preparedBy;
            }
            set
            {
                this._preparedBy = value;
            }
        }
    }
}
