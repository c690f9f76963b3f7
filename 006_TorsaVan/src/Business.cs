/*
 * Groups a business's identifiers and report preparer details as public string fields, with one
 * nested Address.
 */
namespace TorsaVan
{
    class Business
    {
        public string strBusinessID;
        public string strFederalID;
        public string strBusinessName;
        public string strOwnerName;
        public Address strAddress;
        public string strReportPreparerName;
        public string strReportPreparerPosition;
        public string strReportPreparerID;
        public string strReportPreparerPhone;

        public Business()
        {
            // Creating the Address here means strAddress is never null on a new Business, though
            // that Address's own fields still start null.
            this.strAddress      = new Address();
        }
    }
}
