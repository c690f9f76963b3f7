/*
 * Carries one address and contact record with its id and optional creation and change dates; the
 * constructor sets every text field to an empty string, the id to zero and both dates to null.
 */
using System;

namespace WindowsApplication_AP.Business_Layer
{
    internal class MainAddressInfo
    {
        public MainAddressInfo()
        {
            address1 = string.Empty;
            address2 = string.Empty;
            city = string.Empty;
            state = string.Empty;
            zip = string.Empty;
            phone = string.Empty;
            fax = string.Empty;
            email = string.Empty;
            id = 0;
            contactPerson = string.Empty;
            
            // Both dates are nullable, so null marks a date that has not been recorded rather than
            // a default DateTime value.
            createdDate = null;
            changedDate = null;
        }

        public string address1 { get; set; }
        public string address2 { get; set; }
        public string city { get; set; }
        public string state { get; set; }
        public string zip { get; set; }
        public string phone { get; set; }
        public string fax { get; set; }
        public string email { get; set; }
        public Int64 id { get; set; }
        public string contactPerson { get; set; }
        public DateTime? createdDate { get; set; }
        public DateTime? changedDate { get; set; }
    }
}
