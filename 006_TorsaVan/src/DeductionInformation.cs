/*
 * Holds one deduction record as settable properties: an amount, a state code and several numeric
 * identifiers, all zero or empty when constructed.
 */
namespace TorsaVan
{
    internal class DeductionInformation
    {
        /// <summary>
        /// Instantiate a [DeductionInformation] structure.
        /// </summary>
        public DeductionInformation()
        {
            Amount = 0;
            PostID = 0;
            // Starts as an empty string rather than null.
            StateCode = string.Empty;
            RecordId = 0;
            idDescription = 0;
        }

        public float Amount { get; set; }

        public long PostID { get; set; }

        public string StateCode { get; set; }

        /// <summary>
        /// Not set in the constructor, so it keeps the default of zero.
        /// </summary>
        public long LocalID { get; set; }

        public long RecordId { get; set; }

        public long idDescription { get; set; }
    }
}
