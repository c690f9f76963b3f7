/*
 * Carries a business identifier, a business name and a connection string together as one internal
 * object, with all three stored as plain strings and started empty by the constructor.
 */
namespace WindowsApplication_GL.Business_Layer
{
    internal class CreateCOATable
    {
        
        private string _businessId;
        
        private string _businessName;
        
        private string _connectionString;
        
        public CreateCOATable()
        {
            BusinessID = string.Empty;
            BusinessName = string.Empty;
            connectionString = string.Empty;
        }
        
        public string BusinessID
        {
            get
            {
                return this._businessId;
            }
            set
            {
                this._businessId = value;
            }
        }
        
        public string BusinessName
        {
            get
            {
                return this._businessName;
            }
            set
            {
                this._businessName = value;
            }
        }
        
        /// <summary>
        /// The connection string is held exactly as given; nothing here checks or opens it, and it
        /// starts as an empty string.
        /// </summary>
        public string connectionString
        {
            get
            {
                return this._connectionString;
            }
            set
            {
                this._connectionString = value;
            }
        }
    }
}
