/*
 * Plain data holder for one vendor: identifiers, name, payment and discount terms, its 1099 type
 * and box as text, and the id of its address row.
 */
namespace TorsaVan
{
    /// <summary>
    /// One Main_Vendors row as the 1099 builders read it.
    /// </summary>
    class Vendor
    {
        public long id;
        public string VendorID = "";
        public string VendorName = "";
        public string AccountNumber = "";
        public string Comments = "";
        public string FederalID = "";
        public int PaymentTermsDays;
        public float DiscountPercentage;
        public int DaysForDiscount;
        public string Type1099 = "";
        public string BoxNumber1099 = "";
        public long idAddressInfo;
    }
}
