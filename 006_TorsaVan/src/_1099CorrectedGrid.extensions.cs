/*
 * Describes one row chosen for a corrected 1099 filing: the vendor or employee it concerns, prior
 * identity values, and the two flags that make the processor blank amounts.
 */
using System.Windows.Forms;
using WelsaNor;

namespace TorsaVan
{
    public class CorrectedEntryGrid
    {
        public string type1099;
        /// <summary>
        /// Used as the key when the corrected entry is looked up.
        /// </summary>
        public long idVendor;
        public string vendorID;
        public string vendorName;
        public string companyId;
        public bool payroll;
        public string empID;
        public string empFName;
        public string empLName;
        public string empMInitial;
        public bool incorrectFormFiled;
        public bool incorrectFrmtoRcpnt;
        public bool sameRecipientInfo;
        public string prevTIN;
        public string prevPersonName;
        public string prevBusinessName;
        public bool soleProprietor;

        /// <summary>
        /// A new row starts with both incorrect-filing flags false and sameRecipientInfo true;
        /// other fields keep their language defaults.
        /// </summary>
        public CorrectedEntryGrid()
        {
            this.incorrectFormFiled = false;
            this.incorrectFrmtoRcpnt = false;
            this.sameRecipientInfo = true;
        }
    }
}
