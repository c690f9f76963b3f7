/*
 * Keeps the settings for one custom report: its name, an integer index, who prepared it, closing
 * text and a date-time string, plus a flag for changed values. All members are plain get/set pairs
 * over private fields, and the constructor starts strings empty, the index at 0 and the flag
 * false.
 */
namespace WindowsApplication_GL.Business_Layer
{
    public class GLCustomReportInfo
    {
        
        private string _reportName;
        
        private int _reportIndex;
        
        private string _preparedBy;
        
        private string _closingStatement;
        
        private string _dateAndTime;
        
        private bool _changedValues;
        
        public GLCustomReportInfo()
        {
            reportName = string.Empty;
            reportIndex = 0;
            preparedBy = string.Empty;
            closingStatement = string.Empty;
            dateAndTime = string.Empty;
            changedValues = false;
        }
        
        public string reportName
        {
            get
            {
                return this._reportName;
            }
            set
            {
                this._reportName = value;
            }
        }
        
        /// <summary>
        /// The index defaults to 0, so an instance never set by a caller cannot be told apart from
        /// one that was explicitly given index 0.
        /// </summary>
        public int reportIndex
        {
            get
            {
                return this._reportIndex;
            }
            set
            {
                this._reportIndex = value;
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
        
        public string closingStatement
        {
            get
            {
                return this._closingStatement;
            }
            set
            {
                this._closingStatement = value;
            }
        }
        
        public string dateAndTime
        {
            get
            {
                return this._dateAndTime;
            }
            set
            {
                this._dateAndTime = value;
            }
        }
        
        /// <summary>
        /// Nothing in this class sets the flag itself; assigning other properties leaves it false,
        /// so callers must set it when they change values.
        /// </summary>
        public bool changedValues
        {
            get
            {
                return this._changedValues;
            }
            set
            {
                this._changedValues = value;
            }
        }
    }
}
