/*
 * Turns accounts-payable payments into check records and sends them to a C1 report, either as a
 * print preview or straight to the printer. The constructor that takes payments loads vendors and
 * AP setup first. printTheReport then picks a report layout from the checking account's check
 * format. SetupDataForChecks builds one APPrintCheck per payment, or two when a payment has more
 * than 14 invoice lines, and SetCheckInfo, the stub helpers and setInvoiceEntries fill in each
 * record's face and stub text. Form fields carry state between these steps: the signature id set
 * while the data is built is read when the report is generated, and the first page's totals feed
 * the second page.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlServerCe;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using WindowsApplication_AP.Business_Layer;
using C1.C1Report;
using WELSANOR;
using CoolPrintPreview;
using System.IO;
using System.Xml.Serialization;

namespace WindowsApplication_AP.Presentation_Layer
{
  /// <summary>
  /// Form that only hosts the check printing logic. InitializeComponent adds no controls, and all
  /// the work runs from the three-argument constructor.
  /// </summary>
  public class frmAPPrintChecks : Form
  {
    /// <summary>
    /// Prefix joined straight to the report name and ".xml" with no separator added, giving
    /// reportPath + "rptAPCheckFormatWithStub.xml" for format 0.
    /// </summary>
    private string reportPath = APGlobalVariables.reportPath;
    /// <summary>
    /// Null until InitVendors runs. PayToTheOrder searches this list by exact vendor name.
    /// </summary>
    private List<MainVendor> vendors = null; 
    private APController apc = new APController();
    /// <summary>
    /// Set by SetCheckInfo for formats 4–7 when the account has a signature, and read later by
    /// GenerateTheReport to load the signature image. Every payment uses the same checking account,
    /// so the value is the same for all of them.
    /// </summary>
    private long idMainSignature = 0;
    private APSetup apSetup = null;
    /// <summary>
    /// True only while the overflow record of a split payment is being built, so that SetCheckInfo
    /// adds the first page's totals to its own.
    /// </summary>
    private bool lastPage = false;
    /// <summary>
    /// These three hold the sums of the first 14 detail lines of the payment being split. They are
    /// used only when lastPage is true.
    /// </summary>
    private decimal totalAmountDueLastPage = 0;
    private decimal totalAmountDiscountLastPage = 0;
    private decimal totalAmountPaidLastPage = 0;
    private System.ComponentModel.IContainer components = null;

    /// <summary>
    /// This constructor does not load vendors or apSetup. PayToTheOrder and GenerateTheReport
    /// depend on both, so printing needs InitVendors to run first.
    /// </summary>
    public frmAPPrintChecks()
    {
      InitializeComponent();
    }

    private void InitVendors()
    {
      // apSetup.previewChecks later decides between preview and direct printing.
      vendors = apc.populateMainVendors();
      apSetup = apc.populateAPSetup();
    }


    /// <summary>
    /// Order matters: the vendor list and setup must be loaded before printTheReport builds the
    /// data and generates the report.
    /// </summary>
    public frmAPPrintChecks(List<APPayments> payments, List<APPaymentDetails> paymentDetails, MainCheckingAccounts checkingAccount)
    {
      InitializeComponent();
      InitVendors();
      printTheReport(payments, paymentDetails, checkingAccount);
    }

    private void printTheReport(List<APPayments> payments, List<APPaymentDetails> paymentDetails, MainCheckingAccounts checkingAccount)
    {
      string reportName = string.Empty;
      string reportFileXml = string.Empty;

      // Formats 0–3 map to stub layouts without MICR, and formats 4–7 map to MICR layouts. Every
      // branch builds the data the same way and differs only in the layout name. The data is built
      // while the argument is evaluated, so idMainSignature is already set when the report is
      // generated.
      if (checkingAccount.checkFormatAP == 0)
      {
        reportName = "rptAPCheckFormatWithStub";
        reportFileXml = reportPath + reportName + ".xml";
        createTheReport(reportName, reportFileXml, builDataForAPPrintChecks(payments, paymentDetails, checkingAccount));
      }
      else if (checkingAccount.checkFormatAP == 1)
      {
        reportName = "rptAPCheckFormatWithStubVOID";
        reportFileXml = reportPath + reportName + ".xml";
        createTheReport(reportName, reportFileXml, builDataForAPPrintChecks(payments, paymentDetails, checkingAccount));
      }
      else if (checkingAccount.checkFormatAP == 2)
      {
        reportName = "rptAPCheckFormatWith3StubsVOID";
        reportFileXml = reportPath + reportName + ".xml";
        createTheReport(reportName, reportFileXml, builDataForAPPrintChecks(payments, paymentDetails, checkingAccount));
      }
      else if (checkingAccount.checkFormatAP == 3)
      {
        reportName = "rptAPCheckFormatWith3Stubs";
        reportFileXml = reportPath + reportName + ".xml";
        createTheReport(reportName, reportFileXml, builDataForAPPrintChecks(payments, paymentDetails, checkingAccount));
      }
      else if (checkingAccount.checkFormatAP == 4)
      {
        // An osVersion of 11 selects the A5 variant of the single-stub MICR layout.
        if (APGlobalVariables.osVersion == 11)
          reportName = "rptAPCheckFormatWithStubMICRA5";
        else
          reportName = "rptAPCheckFormatWithStubMICR";
        reportFileXml = reportPath + reportName + ".xml";
        createTheReport(reportName, reportFileXml, builDataForAPPrintChecks(payments, paymentDetails, checkingAccount));
      }
      else if (checkingAccount.checkFormatAP == 5)
      {
        reportName = "rptAPCheckFormatWith3StubsMICR";
        reportFileXml = reportPath + reportName + ".xml";
        createTheReport(reportName, reportFileXml, builDataForAPPrintChecks(payments, paymentDetails, checkingAccount));
      }
      else if (checkingAccount.checkFormatAP == 6)
      {
        reportName = "rptAPCheckFormatWith3StubsMICRx2";
        reportFileXml = reportPath + reportName + ".xml";
        createTheReport(reportName, reportFileXml, builDataForAPPrintChecks(payments, paymentDetails, checkingAccount));
      }
      else if (checkingAccount.checkFormatAP == 7)
      {
        reportName = "rptAPCheckFormatWith1StubMICRx2";
        reportFileXml = reportPath + reportName + ".xml";
        createTheReport(reportName, reportFileXml, builDataForAPPrintChecks(payments, paymentDetails, checkingAccount));
      }
      else
      {
        // Any format outside 0–7 only shows this message. No data is built and nothing prints.
        MessageBox.Show("No Check Formats Defined In Checking Account..Check Again.", APGlobalVariables.messageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
        return;
      }
    }

    private List<APPrintCheck> builDataForAPPrintChecks(List<APPayments> payments, List<APPaymentDetails> paymentDetails, MainCheckingAccounts checkingAccount)
    {
      List<APPrintCheck> apPrintChecks = new List<APPrintCheck>();
      // The list created above is replaced by the one SetupDataForChecks returns.
      apPrintChecks = SetupDataForChecks(payments, paymentDetails, checkingAccount);
      return apPrintChecks;
    }

    /// <summary>
    /// Builds the "pay to the order of" text from the vendor's stored address. For a vendor named
    /// "Vendor A" with address1 "1 Main St", an empty address2, city "Springfield", state "IL" and
    /// zip "62701", the result is "Vendor A (1 Main St, Springfield, IL 62701".
    /// </summary>
    private string PayToTheOrder(string vendorName)
    {
      string vendorPayToOutput = string.Empty;
      string a1 = string.Empty;
      string a2 = string.Empty;
      string ci = string.Empty;
      string st = string.Empty;
      string zp = string.Empty;

      string vname = vendorName;
      MainAddressInfo addressInfo = null;
      // Find returns the first vendor whose name matches exactly. If no vendor matches, or it has
      // no address record, the bare vendor name is returned.
      MainVendor mv = vendors.Find(i => i.vendorName == vname);
      if (mv != null)
      {
        addressInfo = apc.populateMainAddressInfo(mv.idAddressInfo);
        if (addressInfo != null)
        {
          if (addressInfo.address1 != string.Empty) a1 = addressInfo.address1;
          if (addressInfo.address2 != string.Empty) a2 = addressInfo.address2;
          if (addressInfo.city != string.Empty) ci = addressInfo.city;
          if (addressInfo.state != string.Empty) st = addressInfo.state;
          if (addressInfo.zip != string.Empty) zp = addressInfo.zip;

          vendorPayToOutput = vendorName + " (";
          // Empty address lines are skipped with their comma. City, state and zip are always
          // appended, even when they are empty.
          if (a1 != string.Empty) vendorPayToOutput = vendorPayToOutput + a1 + ", ";
          if (a2 != string.Empty) vendorPayToOutput = vendorPayToOutput + a2 + ", ";
          vendorPayToOutput = vendorPayToOutput + ci + ", " + st + " " + zp;
        }
        else
        {
          vendorPayToOutput = vendorName;
        }
      }
      else
      {
        vendorPayToOutput = vendorName;
      }
      return vendorPayToOutput;
    }

    /// <summary>
    /// Blanks the check face on the overflow record, so that page shows only stub lines and totals.
    /// payToNameStub, checkDateStub, checkNumber, the totals and the invoice lines keep their
    /// values.
    /// </summary>
    private void ClearCheckInfo(APPrintCheck printCheck)
    {
      printCheck.businessName = string.Empty;
      printCheck.businessAddress = string.Empty;
      printCheck.bankName = string.Empty;
      printCheck.bankAddress = string.Empty;
      printCheck.vendorName = string.Empty;
      printCheck.idMainSignature = 0;
      printCheck.checkNumberMICR = string.Empty;
      printCheck.routingNumberMICR = string.Empty;
      printCheck.routingNumberMICR = string.Empty;
      printCheck.routingNumberMICR = string.Empty;
      printCheck.bankAccountNumberMICR = string.Empty;
      printCheck.payToName = string.Empty;
      printCheck.payToName = "";
      printCheck.payAmountInWords = string.Empty;
      printCheck.totalAmountPaidCheck = string.Empty;
      printCheck.checkDate = string.Empty;
      printCheck.vendorCreditOrAccountNumber = string.Empty;
      printCheck.debitAccountDescription = string.Empty;
      printCheck.debitAmountPaidStr = string.Empty;
    }

    /// <summary>
    /// Fills the check face and the stub header of one record from the payment, the checking
    /// account and the given detail lines. The totals come only from pDetails, plus the stored
    /// first-page totals when lastPage is true.
    /// </summary>
    private void SetCheckInfo(APPayments payment, List<APPaymentDetails> pDetails, APPrintCheck printCheck, MainCheckingAccounts checkingAccount)
    {
      MainSecurityManager sm = new MainSecurityManager();
      printCheck.businessName = checkingAccount.compInfo1;
      // The three parts are always joined with ", ", so empty parts still leave their commas.
      printCheck.businessAddress = checkingAccount.compInfo2 + ", " + checkingAccount.compInfo3 + ", " + checkingAccount.compInfo4;
      printCheck.bankName = checkingAccount.bankInfo1;
      printCheck.bankAddress = checkingAccount.bankInfo2 + ", " + checkingAccount.bankInfo3 + ", " + checkingAccount.bankInfo4;
      // Formats 0–3 print the vendor name field. The MICR formats instead carry the account's
      // signature id, when it has one.
      if (checkingAccount.checkFormatAP == 0
        || checkingAccount.checkFormatAP == 1
        || checkingAccount.checkFormatAP == 2
        || checkingAccount.checkFormatAP == 3)
      {
        printCheck.vendorName = payment.vendorName;
      }
      else
      {
        if (checkingAccount.glSignatureId != 0)
        {
          printCheck.idMainSignature = checkingAccount.glSignatureId;
          this.idMainSignature = checkingAccount.glSignatureId;
        }
      }
      
      if (checkingAccount.checkFormatAP >= 4
        && checkingAccount.checkFormatAP <= 7)
      {
        // The MICR line data is built only for formats 4–7. The check number is wrapped in 'c'
        // characters, and the routing and account numbers are decrypted from the account record
        // with the flipFlop setting.
        printCheck.checkNumberMICR = "c" + payment.checkNumber + "c";
        printCheck.routingNumberMICR = sm.StringDecrypt(checkingAccount.routingNumber, APGlobalVariables.flipFlop);
        // Hyphens are stripped from the decrypted routing number before it goes on the MICR line.
        printCheck.routingNumberMICR = printCheck.routingNumberMICR.Replace("-", "");
        printCheck.routingNumberMICR = printCheck.routingNumberMICR;
        printCheck.bankAccountNumberMICR = sm.StringDecrypt(checkingAccount.accountNumber, APGlobalVariables.flipFlop);
      }

      // PayToTheOrder runs twice, once for the face and once for the stub, so the address is
      // fetched twice.
      printCheck.payToName = PayToTheOrder(payment.vendorName);
      printCheck.payToNameStub = PayToTheOrder(payment.vendorName);

      printCheck.checkNumber = payment.checkNumber;
      printCheck.checkDate = ((DateTime)(payment.checkDate)).ToShortDateString();
      printCheck.checkDateStub = ((DateTime)(payment.checkDate)).ToShortDateString();

      // On the overflow page the totals include the first page. With 14 lines paying 1,000.00 and
      // 6 more paying 200.00, the overflow record shows a totalAmountPaid of "1,200.00".
      if (this.lastPage == true)
      {
        printCheck.totalAmountDue = (pDetails.Sum(i => i.amtDue) + this.totalAmountDueLastPage).ToString("###,###,##0.00");
        printCheck.totalAmountDiscount = (pDetails.Sum(i => i.amtDiscount) + this.totalAmountDiscountLastPage).ToString("###,###,##0.00");
        printCheck.totalAmountPaid = (pDetails.Sum(i => i.amtPaid) + this.totalAmountPaidLastPage).ToString("###,###,##0.00");
      }
      else
      {
        printCheck.totalAmountDue = (pDetails.Sum(i => i.amtDue)).ToString("###,###,##0.00");
        printCheck.totalAmountDiscount = (pDetails.Sum(i => i.amtDiscount)).ToString("###,###,##0.00");
        printCheck.totalAmountPaid = pDetails.Sum(i => i.amtPaid).ToString("###,###,##0.00");
      }

      // Spells out amtToPay through its default string form. See digitsToWords.
      printCheck.payAmountInWords = digitsToWords(payment.amtToPay.ToString());
      // Asterisks are put in front of the formatted amount, for example 1234.5 becomes
      // "***1,234.50".
      printCheck.totalAmountPaidCheck = "***" + payment.amtToPay.ToString("###,###,##0.00");
      printCheck.vendorCreditOrAccountNumber = payment.vendorCreditOrAccountNumber;

      printCheck.debitAccountDescription = payment.debitAccountDescription;
      // This total never includes the first-page totals, even on the overflow record.
      printCheck.debitAmountPaidStr = pDetails.Sum(i => i.amtPaid).ToString("###,###,##0.00");
      // Every record gets this fixed page label, including both records of a split payment.
      printCheck.pageOptions = "Page 1 of 1";
    }

    private void SetStubCheckInfo(List<APPaymentDetails> pDetails, APPrintCheck printCheck)
    {
      int counter = 1;
      foreach (APPaymentDetails d in pDetails)
      {
        d.description = d.description.Length >= 38 ? d.description.Substring(0, 38) : d.description;
        // setInvoiceEntries returns the object it was given, so the caller's record is filled even
        // though the local variable is reassigned.
        printCheck = setInvoiceEntries(printCheck, d, counter);
        counter = counter + 1;
      }
    }

    /// <summary>
    /// Adds the same record once for each detail line, so the returned list holds that many
    /// references to a single object that carries all the lines.
    /// </summary>
    private List<APPrintCheck> SetStubCheckInfoMultiple(List<APPaymentDetails> pDetails, APPrintCheck printCheck)
    {
      List<APPrintCheck> printChecks = new List<APPrintCheck>();
      int counter = 1;
      foreach (APPaymentDetails d in pDetails)
      {
        d.description = d.description.Length >= 38 ? d.description.Substring(0, 38) : d.description;
        printCheck = setInvoiceEntries(printCheck, d, counter);
        printChecks.Add(printCheck);
        counter = counter + 1;
      }
      return printChecks;
    }

    /// <summary>
    /// For payments with at most 14 lines. lastPage is cleared first so that totals left over from
    /// an earlier split payment are not added.
    /// </summary>
    private void SingleCheckForThisPayment(APPayments payment, List<APPaymentDetails> pDetails, APPrintCheck printCheck, MainCheckingAccounts checkingAccount)
    {
      this.lastPage = false;
      printCheck.doNotShow = false;
      // The stub lines are set before the check info, and the two steps write separate fields.
      SetStubCheckInfo(pDetails, printCheck);
      SetCheckInfo(payment, pDetails, printCheck, checkingAccount);
    }

    private List<APPrintCheck> MultipleChecksForThisPayment(APPayments payment, List<APPaymentDetails> pDetails, APPrintCheck printCheck, MainCheckingAccounts checkingAccount)
    {
      List<APPrintCheck> printChecks = new List<APPrintCheck>();
      this.lastPage = false;
      printCheck.doNotShow = false;
      // GetRange(0, 14) needs at least 14 items. The caller only gets here with more than 14.
      List<APPaymentDetails> paymentDetails = pDetails.GetRange(0, 14);
      SetStubCheckInfo(paymentDetails, printCheck);
      SetCheckInfo(payment, paymentDetails, printCheck, checkingAccount);
      printChecks.Add(printCheck);
      // These sums are stored before lastPage is set, so the overflow record's totals add them in.
      this.totalAmountDueLastPage = paymentDetails.Sum(i => i.amtDue);
      this.totalAmountDiscountLastPage = paymentDetails.Sum(i => i.amtDiscount);
      this.totalAmountPaidLastPage = paymentDetails.Sum(i => i.amtPaid);
      // A fresh record, so the overflow lines do not overwrite the first page's lines.
      printCheck = new APPrintCheck();
      this.lastPage = true;
      printCheck.doNotShow = true;
      List<APPaymentDetails> paymentDetails2 = pDetails.GetRange(14, (pDetails.Count - 14));
      SetStubCheckInfo(paymentDetails2, printCheck);
      SetCheckInfo(payment, paymentDetails2, printCheck, checkingAccount);
      // Cleared after SetCheckInfo, so the totals survive but the name, amount, date and MICR
      // fields are blank.
      ClearCheckInfo(printCheck);
      printChecks.Add(printCheck);
      return printChecks;
    }

    /// <summary>
    /// Walks the payments in order and returns the records in the same order: one per payment, or
    /// two for a payment with more than 14 lines.
    /// </summary>
    private List<APPrintCheck> SetupDataForChecks(List<APPayments> payments, List<APPaymentDetails> paymentDetails, MainCheckingAccounts checkingAccount)
    {
      List<APPrintCheck> printChecks = new List<APPrintCheck>();
      APPrintCheck printCheck = null;
      List<APPrintCheck> printCheckTempInfo = null;
      MainSecurityManager sm = new MainSecurityManager();

      foreach (APPayments payment in payments)
      {
        printCheck = new APPrintCheck();
        // Details are matched by idTempAPPayments against the payment's idTemp. A payment with no
        // matches gets an empty stub and zero totals.
        List<APPaymentDetails> pDetails = paymentDetails.FindAll(i => i.idTempAPPayments == payment.idTemp);
        if (pDetails.Count > 14)
        {
          printCheckTempInfo = MultipleChecksForThisPayment(payment, pDetails, printCheck, checkingAccount);
          printChecks.AddRange(printCheckTempInfo);
        }
        else
        {
          SingleCheckForThisPayment(payment, pDetails, printCheck, checkingAccount);
          printChecks.Add(printCheck);
        }
      }

      return printChecks;
    }

    /// <summary>
    /// Older single-record builder. It always makes one record per payment whatever the detail
    /// count, fills the stub inline and takes totalAmountPaid from amtToPay rather than from the
    /// detail sums.
    /// </summary>
    private List<APPrintCheck> setupDataForChecks(List<APPayments> payments, List<APPaymentDetails> paymentDetails, MainCheckingAccounts checkingAccount)
    {
      List<APPrintCheck> printChecks = new List<APPrintCheck>();
      APPrintCheck printCheck = null;
      MainSecurityManager sm = new MainSecurityManager();

      foreach (APPayments payment in payments)
      {
        printCheck = new APPrintCheck();
        printCheck.businessName = checkingAccount.compInfo1;
        printCheck.businessAddress = checkingAccount.compInfo2 + ", " + checkingAccount.compInfo3 + ", " + checkingAccount.compInfo4;
        printCheck.bankName = checkingAccount.bankInfo1;
        printCheck.bankAddress = checkingAccount.bankInfo2 + ", " + checkingAccount.bankInfo3 + ", " + checkingAccount.bankInfo4;

        if (checkingAccount.checkFormatAP == 0
          || checkingAccount.checkFormatAP == 1
          || checkingAccount.checkFormatAP == 2
          || checkingAccount.checkFormatAP == 3)
        {
          printCheck.vendorName = payment.vendorName;
        }
        else
        {
          if (checkingAccount.glSignatureId != 0)
          {
            printCheck.idMainSignature = checkingAccount.glSignatureId;
            this.idMainSignature = checkingAccount.glSignatureId;
          }
        }

        if (checkingAccount.checkFormatAP >= 4
          && checkingAccount.checkFormatAP <= 7)
        {
          printCheck.checkNumberMICR = "c" + payment.checkNumber + "c";
          printCheck.routingNumberMICR = sm.StringDecrypt(checkingAccount.routingNumber, APGlobalVariables.flipFlop);
          printCheck.routingNumberMICR = printCheck.routingNumberMICR.Replace("-", "");
          printCheck.routingNumberMICR = printCheck.routingNumberMICR;
          printCheck.bankAccountNumberMICR = sm.StringDecrypt(checkingAccount.accountNumber, APGlobalVariables.flipFlop);
        }

        printCheck.payToName = PayToTheOrder(payment.vendorName);

        printCheck.checkNumber = payment.checkNumber;
        printCheck.checkDate = ((DateTime)(payment.checkDate)).ToShortDateString();

        List<APPaymentDetails> pDetails = paymentDetails.FindAll(i => i.idTempAPPayments == payment.idTemp);
        int counter = 1;

        foreach (APPaymentDetails d in pDetails)
        {
          // Same 38-character cut as in SetStubCheckInfo, also made on the shared detail objects.
          d.description = d.description.Length >= 38 ? d.description.Substring(0, 38) : d.description;
          printCheck = setInvoiceEntries(printCheck, d, counter);
          counter = counter + 1;
        }

        printCheck.totalAmountDue = (pDetails.Sum(i => i.amtDue)).ToString("###,###,##0.00");
        printCheck.totalAmountDiscount = (pDetails.Sum(i => i.amtDiscount)).ToString("###,###,##0.00");
        printCheck.totalAmountPaid = (payment.amtToPay).ToString("###,###,##0.00");
        printCheck.payAmountInWords = digitsToWords(payment.amtToPay.ToString());
        printCheck.totalAmountPaidCheck = "***" + payment.amtToPay.ToString("###,###,##0.00");
        printCheck.vendorCreditOrAccountNumber = payment.vendorCreditOrAccountNumber;

        printCheck.debitAmountPaidStr = pDetails.Sum(i => i.amtPaid).ToString("###,###,##0.00");
        printCheck.pageOptions = "Page 1 of 1";

        printChecks.Add(printCheck);

      }

      return printChecks;

    }

    /// <summary>
    /// Recursively spells out an integer by splitting off millions, thousands and hundreds. For
    /// 1234, "one thousand " comes from 1234/1000, "two hundred " from the remainder 234, and
    /// "thirty-four" from 34, giving "one thousand two hundred thirty-four".
    /// </summary>
    private string numberToWords(int number)
    {
      if (number == 0)
        return "zero";

      if (number < 0)
        return "minus " + numberToWords(Math.Abs(number));
      string words = "";

      if ((number / 1000000) > 0)
      {
        // Each group is itself spelled out recursively, so 250000 becomes "two hundred fifty
        // thousand ".
        words += numberToWords(number / 1000000) + " million ";
        number %= 1000000;
      }
      if ((number / 1000) > 0)
      {
        words += numberToWords(number / 1000) + " thousand ";
        number %= 1000;
      }
      if ((number / 100) > 0)
      {
        words += numberToWords(number / 100) + " hundred ";
        number %= 100;
      }
      if (number > 0)
      {
        string[] unitsMap = new string[] { "zero", "one", "two", "three", "four", "five", "six", "seven", "eight", "nine", "ten", "eleven", "twelve", "thirteen", "fourteen", "fifteen", "sixteen", "seventeen", "eighteen", "nineteen" };
        string[] tensMap = new string[] { "zero", "ten", "twenty", "thirty", "forty", "fifty", "sixty", "seventy", "eighty", "ninety" };

        // Values under 20 come from unitsMap. Larger values use the tens word plus a hyphenated
        // unit, so 40 gives "forty" and 47 gives "forty-seven".
        if (number < 20)
          words += unitsMap[number];
        else
        {
          words += tensMap[number / 10];
          if ((number % 10) > 0)
            words += "-" + unitsMap[number % 10];
        }
      }
      return words;
    }

    /// <summary>
    /// Turns an amount string into check wording. "1234.56" gives "ONE THOUSAND TWO HUNDRED
    /// THIRTY-FOUR AND 56/100 DOLLARS". The digits after the point are copied as they are. A whole
    /// part above int.MaxValue makes int.Parse throw.
    /// </summary>
    private string digitsToWords(string amount)
    {
      string amountInWords = string.Empty;
      string left = string.Empty;
      string right = string.Empty;

      if (amount.Contains('.') == true)
      {
        // Split Amount...
        string[] splitStr = amount.Split('.');
        // Split takes whatever follows the first '.' as the cents text.
        left = splitStr[0];
        right = splitStr[1];
        amountInWords = numberToWords(int.Parse(left)).ToUpper();
        amountInWords = amountInWords + " AND " + right.ToUpper() + "/100 DOLLARS";
      }
      else
      {
        // Convert whole amount...
        amountInWords = numberToWords(int.Parse(amount)).ToUpper();
        amountInWords = amountInWords + " DOLLARS";
      }

      return amountInWords;
    }

    /// <summary>
    /// Formats one detail as a fixed-width stub row and stores it in line1 to line14 by lineNum. A
    /// lineNum outside 1–14 leaves the record unchanged. The same record is returned so callers can
    /// chain.
    /// </summary>
    private APPrintCheck setInvoiceEntries(APPrintCheck checkEntry, APPaymentDetails details, int lineNum)
    {
      // Columns are left-aligned: the invoice number is padded to 12 characters, and the date,
      // description, due, discount and paid values to 16 each.
      string tmp = "{0,-12:d}{1,-16:C2}{2,-16:C2}{3,-16:C2}{4,-16:C2}{5,-16:C2}";
      // invoiceDate.Value requires every detail to have an invoice date.
      string line = string.Format(tmp, details.invoiceNumber, details.invoiceDate.Value.ToShortDateString(), details.description, details.amtDue.ToString("###,###,##0.00"), details.amtDiscount.ToString("###,###,##0.00"), details.amtPaid.ToString("###,###,##0.00"));
      if (lineNum == 1)
        checkEntry.line1 = line;
      else if (lineNum == 2)
        checkEntry.line2 = line;
      else if (lineNum == 3)
        checkEntry.line3 = line;
      else if (lineNum == 4)
        checkEntry.line4 = line;
      else if (lineNum == 5)
        checkEntry.line5 = line;
      else if (lineNum == 6)
        checkEntry.line6 = line;
      else if (lineNum == 7)
        checkEntry.line7 = line;
      else if (lineNum == 8)
        checkEntry.line8 = line;
      else if (lineNum == 9)
        checkEntry.line9 = line;
      else if (lineNum == 10)
        checkEntry.line10 = line;
      else if (lineNum == 11)
        checkEntry.line11 = line;
      else if (lineNum == 12)
        checkEntry.line12 = line;
      else if (lineNum == 13)
        checkEntry.line13 = line;
      else if (lineNum == 14)
        checkEntry.line14 = line;

      return checkEntry;
    }

    private void createTheReport(string reportName, string reportFileXml, List<APPrintCheck> checks)
    {
      // Only forwards to GenerateTheReport.
      GenerateTheReport(reportName, reportFileXml, checks);
    }

    /// <summary>
    /// Loads the per-company printer settings from dataPath + companyId + "_APPrinterSettings.xml".
    /// Returns null when the file does not exist, and the report then prints with its own page
    /// settings.
    /// </summary>
    private APPrinterSettings ReadGLPrinterSettings()
    {
      APPrinterSettings tempAPPrinterSettings = null;
      string fileName = APGlobalVariables.dataPath + APGlobalVariables.companyId + "_APPrinterSettings.xml";

      if (File.Exists(fileName))
      {
        tempAPPrinterSettings = new APPrinterSettings();
        XmlSerializer xmlSerializer = new XmlSerializer(typeof(APPrinterSettings));
        // Opened read-only with FileShare.Read, and closed once it has been deserialized.
        FileStream fileStream = new FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.Read);
        tempAPPrinterSettings = (APPrinterSettings)xmlSerializer.Deserialize(fileStream);
        fileStream.Close();
      }
      return tempAPPrinterSettings;
    }

    /// <summary>
    /// Loads the layout, binds one report row per APPrintCheck, applies the saved top margin and
    /// the signature image, then previews or prints. apSetup must be loaded before this runs.
    /// </summary>
    private void GenerateTheReport(string reportName, string reportXml, List<APPrintCheck> reportData)
    {
      bool fPrinterSettings = false;
      APPrinterSettings tempAPPrinterSettings = null;
      using (CoolPrintPreviewDialog dlg = new CoolPrintPreviewDialog())
      {
        C1Report report = new C1Report();
        // Loads the report definition named reportName from the XML layout file.
        report.Load(reportXml, reportName);
        report.DataSource.Recordset = reportData;
        PageSetupDialog apSetupDialog = new PageSetupDialog();
        tempAPPrinterSettings = ReadGLPrinterSettings();
        if (tempAPPrinterSettings != null)
        {
          fPrinterSettings = true;
          // The page setup dialog is given the report's own document, so the margin change applies
          // to the same document that is printed in both branches below.
          apSetupDialog.Document = report.Document;
          apSetupDialog.PageSettings.Margins.Top = tempAPPrinterSettings.topMargin;
        }

        // Only set when a MICR-format account has a signature. The layout must then have a field
        // named "imageField" in its Detail section.
        if (this.idMainSignature != 0)
        {
          APController x = new APController();
          MainSignature signature = x.populateSignatures(this.idMainSignature);
          // Picture...
          Section section = report.Sections[SectionTypeEnum.Detail];
          FieldCollection fc = section.Fields;
          Field imageField = section.Fields["imageField"];
          imageField.Picture = signature.signatureImage;
        }

        // With previewChecks on, the checks open in a maximized preview. With it off, the user is
        // shown the target printer and the document prints right after.
        if (apSetup.previewChecks == true)
        {
          if (fPrinterSettings == true)
            dlg.Document = apSetupDialog.Document;
          else
            dlg.Document = report.Document;
          dlg.WindowState = FormWindowState.Maximized;
          dlg.ShowDialog();
        }
        else
        {
          if (fPrinterSettings == true)
            dlg.Document = apSetupDialog.Document;
          else
            dlg.Document = report.Document;
          // Shows the printer name from the document's printer settings so the user knows where
          // the checks will go.
          MessageBox.Show("Check format printing will be directed to...\n\n\t" + dlg.Document.PrinterSettings.PrinterName + "\n\nPress Ok to continue.", APGlobalVariables.messageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
          dlg.Document.Print();
        }

      }
    }


    /// <summary>
    /// Older generator. It always opens a maximized preview and skips the saved printer settings
    /// and the previewChecks option.
    /// </summary>
    private void generateTheReport(string reportName, string reportXml, List<APPrintCheck> reportData)
    {
      using (CoolPrintPreviewDialog dlg = new CoolPrintPreviewDialog())
      {
        C1Report report = new C1Report();
        report.Load(reportXml, reportName);
        report.DataSource.Recordset = reportData;
        if (this.idMainSignature != 0)
        {
          APController x = new APController();
          MainSignature signature = x.populateSignatures(this.idMainSignature);
          // Picture...
          Section section = report.Sections[SectionTypeEnum.Detail];
          FieldCollection fc = section.Fields;
          Field imageField = section.Fields["imageField"];
          imageField.Picture = signature.signatureImage;
        }
        dlg.Document = report.Document;
        dlg.WindowState = FormWindowState.Maximized;
        dlg.ShowDialog();
        dlg.Document = report.Document;
      }
    }

    /// <summary>
    /// Standard designer disposal of the component container before the base form is released.
    /// </summary>
    protected override void Dispose(bool disposing)
    {
      if (disposing && components != null)
      {
        components.Dispose();
      }
      base.Dispose(disposing);
    }

    #region Windows Form Designer generated code

    /// <summary>
    /// Required method for Designer support - do not modify
    /// the contents of this method with the code editor.
    /// </summary>
    private void InitializeComponent()
    {
      this.components = new System.ComponentModel.Container();
      this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
      this.Text = "Form1";

    }
    #endregion
  }
}
