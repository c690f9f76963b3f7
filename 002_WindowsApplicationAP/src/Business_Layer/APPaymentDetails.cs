/*
 * Holds one line of an accounts-payable payment: the invoice number and date, amount due, amount
 * paid and discount, with the ids idAPPayments, idAPLedger and idTempAPPayments. The constructor
 * sets every id and amount to zero, both strings to empty, paid to false and invoiceDate to null.
 */
using WELSANOR;
using C1.Win.C1InputPanel;
using System;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using WindowsApplication_AP;


namespace WindowsApplication_AP.Business_Layer
{
    public class APPaymentDetails
    {
        public long id { get; set; }
        public string invoiceNumber { get; set; }
        public decimal amtDue { get; set; }
        public decimal amtPaid { get; set; }
        public decimal amtDiscount { get; set; }
        public string description { get; set; }
        public long idAPPayments { get; set; }
        public long idAPLedger { get; set; }
        /// <summary>
        /// Nullable, so an unknown invoice date stays null.
        /// </summary>
        public DateTime? invoiceDate { get; set; }
        public long idTempAPPayments { get; set; }
        public bool paid { get; set; }

        public APPaymentDetails()
        {
            this.id = 0;
            this.invoiceNumber = string.Empty;
            this.amtDue = 0;
            this.amtPaid = 0;
            this.amtDiscount = 0;
            this.description = string.Empty;
            this.idAPPayments = 0;
            this.idAPLedger = 0;
            this.invoiceDate = null;
            this.idTempAPPayments = 0;
            this.paid = false;
        }
    }

}
