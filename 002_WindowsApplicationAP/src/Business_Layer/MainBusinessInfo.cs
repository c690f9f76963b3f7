/*
 * Carries one business's names and identifying numbers together with its id and an idAddressInfo
 * value; the constructor fills every string with empty text and both ids with zero.
 */
using System;

namespace WindowsApplication_AP.Business_Layer
{
    internal class MainBusinessInfo
    {
        public MainBusinessInfo()
        {
            businessID = string.Empty;
            federalID = string.Empty;
            businessName = string.Empty;
            ownerName = string.Empty;
            id = 0;
            idAddressInfo = 0;
            customerOwner = string.Empty;
        }

        public string businessID { get; set; }
        public string federalID { get; set; }
        public string businessName { get; set; }
        public string ownerName { get; set; }
        public Int64 id { get; set; }
        public Int64 idAddressInfo { get; set; }
        public string customerOwner { get; set; }
    }
}
