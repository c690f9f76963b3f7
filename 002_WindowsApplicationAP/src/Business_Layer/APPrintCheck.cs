/*
 * Holds the text and values for one printed check and its stub as a plain property bag, with no
 * logic beyond the constructor. Most fields are strings, so dates and amounts are stored as
 * already formatted text; only the printed and doNotShow flags, idMainSignature and
 * debitAmountPaid carry typed values. The constructor starts every string property as empty text,
 * so a new instance never returns null from them.
 */
namespace WindowsApplication_AP.Business_Layer
{
	public class APPrintCheck
	{
		/// <summary>
		/// The fourteen numbered lines are free text slots with no structure enforced here;
		/// whatever fills them decides their content and order.
		/// </summary>
		public string line1 { get; set; }

		public string line2 { get; set; }

		public string line3 { get; set; }

		public string line4 { get; set; }

		public string line5 { get; set; }

		public string line6 { get; set; }

		public string line7 { get; set; }

		public string line8 { get; set; }

		public string line9 { get; set; }

		public string line10 { get; set; }

		public string line11 { get; set; }

		public string line12 { get; set; }

		public string line13 { get; set; }

		public string line14 { get; set; }

		public string businessName { get; set; }

		public string checkDate { get; set; }

		public string checkDateStub { get; set; }

		public string checkNumber { get; set; }

		public string invoiceNo { get; set; }

		public string invoiceDate { get; set; }

		public string accountNumber { get; set; }

		public string description { get; set; }

		public string vendorName { get; set; }

		public string businessAddress { get; set; }

		public string bankName { get; set; }

		public string bankAddress { get; set; }

		public string department { get; set; }

		/// <summary>
		/// Stored as ready-made text; nothing in this class derives it from any of the amount
		/// fields.
		/// </summary>
		public string payAmountInWords { get; set; }

		public string payToName { get; set; }

		public string payToNameStub { get; set; }

		public string remittedTo { get; set; }

		public string amountDue { get; set; }

		public string amountPaid { get; set; }

		public string amountDiscount { get; set; }

		public string totalAmountDue { get; set; }

		public string totalAmountPaid { get; set; }

		public string totalAmountDiscount { get; set; }

		public string totalAmountPaidCheck { get; set; }

		/// <summary>
		/// These three MICR strings are kept apart from checkNumber and the other account fields,
		/// so each pair can hold different text.
		/// </summary>
		public string checkNumberMICR { get; set; }

		public string routingNumberMICR { get; set; }

		public string bankAccountNumberMICR { get; set; }

		public string pageOptions { get; set; }

		/// <summary>
		/// Both flags start false, the same as the bool default.
		/// </summary>
		public bool printed { get; set; }

		/// <summary>
		/// Starts at 0 from the constructor.
		/// </summary>
		public long idMainSignature { get; set; }

		public string vendorCreditOrAccountNumber { get; set; }

		public string debitAccountNumber { get; set; }

		public string debitAccountDescription { get; set; }

		/// <summary>
		/// The decimal and its string form are separate properties, and nothing here keeps them in
		/// step. For example, setting debitAmountPaid to 12.50m leaves debitAmountPaidStr empty
		/// until it is set separately.
		/// </summary>
		public decimal debitAmountPaid { get; set; }

		public string debitAmountPaidStr { get; set; }

		public string deptId { get; set; }

		public bool doNotShow { get; set; }

		/// <summary>
		/// Strings are set to string.Empty rather than left at their null default, so callers can
		/// read or concatenate any string property of a new instance without a null check.
		/// </summary>
		public APPrintCheck()
		{
			line1 = string.Empty;
			line2 = string.Empty;
			line3 = string.Empty;
			line4 = string.Empty;
			line5 = string.Empty;
			line6 = string.Empty;
			line7 = string.Empty;
			line8 = string.Empty;
			line9 = string.Empty;
			line10 = string.Empty;
			line11 = string.Empty;
			line12 = string.Empty;
			line13 = string.Empty;
			line14 = string.Empty;
			businessName = string.Empty;
			checkDate = string.Empty;
			checkDateStub = string.Empty;
			checkNumber = string.Empty;
			invoiceNo = string.Empty;
			invoiceDate = string.Empty;
			accountNumber = string.Empty;
			description = string.Empty;
			payAmountInWords = string.Empty;
			doNotShow = false;
			vendorName = string.Empty;
			businessAddress = string.Empty;
			bankName = string.Empty;
			bankAddress = string.Empty;
			remittedTo = string.Empty;
			department = string.Empty;
			payToName = string.Empty;
			payToNameStub = string.Empty;
			amountDue = string.Empty;
			amountDiscount = string.Empty;
			amountPaid = string.Empty;
			totalAmountDue = string.Empty;
			totalAmountPaid = string.Empty;
			totalAmountDiscount = string.Empty;
			totalAmountPaidCheck = string.Empty;
			checkNumberMICR = string.Empty;
			routingNumberMICR = string.Empty;
			bankAccountNumberMICR = string.Empty;
			pageOptions = string.Empty;
			printed = false;
			idMainSignature = 0L;
			vendorCreditOrAccountNumber = string.Empty;
			debitAccountNumber = string.Empty;
			debitAccountDescription = string.Empty;
			// Typed value starts at zero, while its string counterpart on the next line starts
			// empty rather than as "0".
			debitAmountPaid = 0m;
			debitAmountPaidStr = string.Empty;
			deptId = string.Empty;
		}
	}
}
