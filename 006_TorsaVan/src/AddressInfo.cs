/*
 * Carries a contact address, a numeric id and a contact person as settable properties, and its
 * constructor gives every member a starting value.
 */
namespace TorsaVan
{
    class AddressInfo
    {
        public string address1 { get; set; }
        public string address2 { get; set; }
        public string city { get; set; }
        public string state { get; set; }
        public string zip { get; set; }
        public string phone { get; set; }
        public string fax { get; set; }
        public string email { get; set; }
        public long id { get; set; }
        public string contactPerson { get; set; }

        /// <summary>
        /// Each string is set to string.Empty instead of being left null, so a new instance can be
        /// concatenated or measured without null checks, though any setter can still store null
        /// later.
        /// </summary>
        public AddressInfo()
        {
            this.address1 = string.Empty;
            this.address2 = string.Empty;
            this.city     = string.Empty;
            this.state    = string.Empty;
            this.zip      = string.Empty;
            this.phone    = string.Empty;
            this.fax      = string.Empty;
            this.email    = string.Empty;
            this.id       = 0;
            this.contactPerson  = string.Empty;
        }
    }
}
