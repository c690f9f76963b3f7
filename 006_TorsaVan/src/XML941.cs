/*
 * Turns the per-company quarterly 941 records produced by Form941Builder into one IRS e-file XML
 * return per company, then bundles the valid returns into a zip. composeXML drives the run. For
 * each company it stores the record in the shared data941 field and sets strFileName, then checks
 * the record with validate941Company and, if it passes, calls createNewXML, which reads those same
 * fields. rYear and curQTR are set at the start of composeXML and feed the schema location and the
 * Schedule B month dates, so createNewXML and ScheduleBMonthStart rely on composeXML having run
 * first. Validation errors are gathered into a list that composeXML returns, while message boxes
 * report rejected companies and the finished bundle.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Xml;
using System.IO;
using System.Text;

namespace TorsaVan
{
    /// <summary>
    /// Generates Form 941 returns on top of XMLutilities. One instance holds the state of the
    /// company currently being written, so it works through companies one at a time.
    /// </summary>
    class XML941 : XMLutilities
    {
        /// <summary>
        /// Full path of the XML file for the current company; composeXML sets it and createNewXML
        /// opens it for writing.
        /// </summary>
        string strFileName;
        string strZipFileName;
        string strDataPath;
        /// <summary>
        /// Transmitter folder under the data path; both the XML files and the zip are written here.
        /// </summary>
        string strCompPath;
        string strReturnData;
        string strCustomerId;
        /// <summary>
        /// Record of the company being processed. validate941Company and createNewXML both read it
        /// instead of taking a parameter, so it must be assigned before either runs.
        /// </summary>
        Form941Data data941;
        /// <summary>
        /// Counts returns processed by this instance. It starts at zero in the constructor and
        /// composeXML never resets it, so it keeps growing if composeXML is called again on the
        /// same instance.
        /// </summary>
        int fileCounter;
        PreparerInfo preaparer;
        string rYear;
        /// <summary>
        /// Quarter number taken from the first character of the quarter string. It selects the
        /// schema location and the Schedule B month numbers.
        /// </summary>
        int curQTR;
        string _namecontrol;
        int refundDisbursementCd;
        /// <summary>
        /// Reads the data folder and the customer id once. The customer id becomes part of every
        /// XML and zip name this instance writes.
        /// </summary>
        public XML941() : base()
        {
            WinRegistry systemRegistry = new WinRegistry();
            PublicVariables pVariable = new PublicVariables();
            fileCounter = 0;
            strDataPath = pVariable.GetDataPath();
            systemRegistry.readCustomerId(ref strCustomerId);
        }
        /// <summary>
        /// Builds the return records, writes one XML per valid company, zips them and returns the
        /// validation errors. strFile receives the zip path only when at least one company passed;
        /// otherwise it keeps the caller's value. validComp is replaced with the list of companies
        /// that passed.
        /// </summary>
        public override List<ErrorUtilities> composeXML(string strQtr ,string strYear, string strTransmitterID ,List<string> lstEmpList, ref string strFile, PreparerInfo pr, ref List<string> validComp, string nameControl)
        {
            List<ErrorUtilities> err = new List<ErrorUtilities>();
            rYear = strYear;
            // Only the first character is parsed, so "3" and "3rd" both give 3. A non-digit first
            // character makes this throw.
            curQTR = Convert.ToInt16(strQtr.Substring(0,1));
            string cript;
            int valid_count = 0;
            int invalid_count = 0;
            preaparer = pr;
            Form941Builder obj941 = new Form941Builder();
            List<Form941Data> returnData = new List<Form941Data>();
            FileUtilities fileUtil = new FileUtilities();
            List<string> files = new List<string>();
            List<string> invalidfiles = new List<string>();
            List<string> valid = new List<string>();
            _namecontrol = nameControl;

            // Form941Builder returns one Form941Data per company, and everything below works from
            // this list.
            returnData = obj941.createXML(strQtr, strYear, strTransmitterID, lstEmpList, pr);


            strCompPath = strDataPath + strTransmitterID + "/";
            StringUtilities strUtil = new StringUtilities();
            // One random token is shared by every XML file and the zip from this call, so all
            // files of one run carry the same suffix.
            cript = strUtil.RandomPassword();

            // Per-company loop. Order matters here: data941 and strFileName must be set before
            // validate941Company and createNewXML run, because both read these fields.
            returnData.ForEach((data1) => {
                fileCounter++;
                data941 = data1;
              // Dashes are stripped from the EIN, so an EIN written as "12-3456789" gives a name
              // ending in "-941-123456789-" plus the token and ".xml".
              strFileName = strCompPath + "/" + strCustomerId + "-941-" + data1.strBusinessEIN.Replace("-", "") + "-" + cript + ".xml";
                // A failing company's errors are appended to err. Each company is either written
                // or rejected, never both.
                if (validate941Company(data1.strCompanyId , ref err))
                {
                    valid.Add("Compnay Id:"+data1.strCompanyId+"  EIN: "+data1.strBusinessName1);
                    files.Add(strFileName);
                    createNewXML();
                    valid_count++;
                }
                else
                {
                    // A rejected return's name is kept only so that any file under that name can
                    // be removed after the loop; no XML is written for it here.
                    invalidfiles.Add(strFileName);
                    MessageBox.Show("Company Id# " + data1.strCompanyId.ToString() + " ACU setup incomplete and shall not be filed.", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    invalid_count++;
                }
            });
            
            // Bundle step: the written XML files are added to one zip, the zip path is handed back
            // through strFile, and the loose XML files are then deleted.
            if (valid_count >0)
            {
                Random random = new Random();
                // The zip name reuses the customer id and this run's token.
                strZipFileName = strCompPath + "/" + "RaltaLor_" + strCustomerId + "_941_" + cript + ".zip";
                fileUtil.AddFileList(files, strZipFileName);
                strFile = strZipFileName;
                fileUtil.deleteFiles(files);
            }
            // Passes the names of rejected returns to deleteFiles once the loop is done.
            if (invalid_count > 0)
            {
                fileUtil.deleteFiles(invalidfiles);
            }
            if (valid_count > 0)
            {
                MessageBox.Show("The generated E-Filing bundle include valid 941 e-file returns and is found in the following folder: ");
            }
            // The caller's list is replaced, not appended to.
            validComp = valid;
            return err;
        }
        public bool validate941Company(string strCompId, ref List<ErrorUtilities> errorlist)
        {
            bool retVal = true;
            // Required text fields: an empty value is an error. These fields must not be null,
            // since Length is read directly.
            if(data941.strBusinessEIN.Length.Equals(0))
            {
                ErrorUtilities err = new ErrorUtilities();
                err.strBusinessID = strCompId;
                err.Error = "Invalid Employer Identification Number";
                errorlist.Add(err);
                retVal = false;
            }
            if(data941.strBusinessName1.Length.Equals(0))
            {
                ErrorUtilities err = new ErrorUtilities();
                err.strBusinessID = strCompId;
                err.Error = "Invalid B1_BusinessName";
                errorlist.Add(err);
                retVal = false;
            }
            if (data941.strBusinessCity.Length.Equals(0))
            {
                ErrorUtilities err = new ErrorUtilities();
                err.strBusinessID = strCompId;
                err.Error = "No Business City found";
                errorlist.Add(err);
                retVal = false;
            }
            if (data941.strBusinessAddressLine1.Length.Equals(0))
            {
                ErrorUtilities err = new ErrorUtilities();
                err.strBusinessID = strCompId;
                err.Error = "No Business Address found";
                errorlist.Add(err);
                retVal = false;
            }
            if (data941.strBusinessZipCode.Length.Equals(0))
            {
                ErrorUtilities err = new ErrorUtilities();
                err.strBusinessID = strCompId;
                err.Error = "No Business Zip Code found";
                errorlist.Add(err);
                retVal = false;
            }
            // A phone number is needed only when a signature is on file, and it must be exactly 10
            // characters. A 12-character value with dashes fails.
            if (data941.strSignerSignature.Length>0)
            {
                if (!data941.strSignerPhone.Length.Equals(10))
                {
                    ErrorUtilities err = new ErrorUtilities();
                    err.strBusinessID = strCompId;
                    err.Error = "Signture on file without Phone Number";
                    errorlist.Add(err);
                    retVal = false;
                }

            }
            if(data941.strBusinessNameControl == "")
            {
                ErrorUtilities err = new ErrorUtilities();
                err.strBusinessID = strCompId;
                err.Error = "Business Name Control is incomplete";
                errorlist.Add(err);
                retVal = false;
            }
            if (Convert.ToDecimal(data941._2020Box15) > 0)
            {
                if (data941._2020CheckBox15_1 != "1" && data941._2020CheckBox15_2 != "1")
                {
                    ErrorUtilities err = new ErrorUtilities();
                    err.strBusinessID = strCompId;
                    err.Error = "Invalid B13_CheckBox_1 and B13_CheckBox_2";
                    errorlist.Add(err);
                    retVal = false;
                }
            }
            if (data941.SemiweeklyScheduleDepositor == "0")
            {
                if (!(Convert.ToDouble(data941._2020Box12).Equals(Convert.ToDouble(data941.TotalQuarterLiability))))
                {
                    ErrorUtilities err = new ErrorUtilities();
                    err.strBusinessID = strCompId;
                    err.Error = "B12_Liability NOT EqualTo Schedule B Total Liability Amount";
                    errorlist.Add(err);
                    retVal = false;
                }
            }
            else
            {
                if (data941._2020CheckBox16_2 == "1")
                {
                    if (!(Convert.ToDouble(data941._2020Box12).Equals(Convert.ToDouble(data941._2020Box16_4))))
                    {
                        ErrorUtilities err = new ErrorUtilities();
                        err.strBusinessID = strCompId;
                        err.Error = "B12_Liability NOT EqualTo Schedule B Total Liability Amount(4th QTR)";
                        errorlist.Add(err);
                        retVal = false;
                    }
                }
            }
            return retVal;
        }
        /// <summary>
        /// Writes the return for data941 to strFileName with an XmlTextWriter, streaming elements
        /// in document order. Every WriteStartElement needs a matching WriteEndElement, so any
        /// block added or moved here must keep the nesting balanced. It reads curQTR, rYear,
        /// preaparer, fileCounter and the refund flag from the instance, and returns true whenever
        /// it reaches the end.
        /// </summary>
        public override bool createNewXML()
        {

            try
            {
                // Any existing file with the same name is removed first. A failure here is only
                // printed to the console, and writing still goes ahead.
                if (System.IO.File.Exists(strFileName))
                {
                    System.IO.File.Delete(strFileName);
                }
            }
            catch (Exception ex)
            {
                Console.WriteLine(ex);
            }
            
            XmlDocument doc = new XmlDocument();
            // UTF8Encoding(false) writes no byte order mark. The XML declaration is written by
            // hand as a processing instruction rather than through WriteStartDocument.
            XmlTextWriter xw = new XmlTextWriter(strFileName, new UTF8Encoding(false));
            xw.Formatting = Formatting.Indented;
            xw.WriteProcessingInstruction("xml", "version='1.0' encoding='UTF-8'");
            xw.WriteStartElement("Form941");
            xw.WriteAttributeString("xmlns", "http://www.irs.gov/efile");
            xw.WriteAttributeString("returnVersion", "2020v5.0");
            xw.WriteAttributeString("xmlns:efile", "http://www.irs.gov/efile");
            xw.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance");
            // The schema file depends on the quarter. For a quarter outside 1 to 4, no
            // schemaLocation attribute is written.
            if(curQTR == 1) xw.WriteAttributeString("xsi:schemaLocation", "http://www.irs.gov/efile Form941Form941Schema1_q1.xsd");
            if (curQTR == 2) xw.WriteAttributeString("xsi:schemaLocation", "http://www.irs.gov/efile Form941Form941Schema.xsd");
            if (curQTR == 3) xw.WriteAttributeString("xsi:schemaLocation", "http://www.irs.gov/efile Form941Form941Schema1_q3.xsd");
            if (curQTR == 4) xw.WriteAttributeString("xsi:schemaLocation", "http://www.irs.gov/efile Form941Form941Schema1_q4.xsd");
            xw.WriteStartElement("ReturnHeader");
            xw.WriteAttributeString("binaryAttachmentCount", "0");
            xw.WriteElementString("ReturnTs", DateTime.Now.ToString("s"));
            // TaxPeriodEndDt here and AcctInfoPeriodEndingDt below both take
            // strElectronicPostmark.
            xw.WriteElementString("TaxPeriodEndDt", data941.strElectronicPostmark);
            xw.WriteElementString("ReturnTypeCd", "941");
            xw.WriteElementString("SoftwareId", "00000000");
            // The payment block is written when CheckBox15_1 is "1", when Box15 and Box14 are both
            // zero, or when Box14 is above zero. Example: Box15 = 500, Box14 = 0 and an empty
            // CheckBox15_1 make every part false, so the block is skipped.
            if (!(data941._2020CheckBox15_1 != "1" && (Convert.ToDecimal(data941._2020Box15) != 0 || Convert.ToDecimal(data941._2020Box14) != 0)) || Convert.ToDecimal(data941._2020Box14) > 0)
            {
                xw.WriteStartElement("EFIN15TXpayment");
                xw.WriteStartElement("PreparerFirmEIN");
                xw.WriteElementString("EIN", "000000000");
                xw.WriteStartElement("PaymentIndicator");
                if (Convert.ToDecimal(data941._2020Box15) > 0)
                {
                    xw.WriteElementString("TaxDueInd", "X");
                }
                else
                {
                    xw.WriteElementString("WithheldForTaxPaidInd", "X");
                }
                // These three calls close PaymentIndicator, PreparerFirmEIN and EFIN15TXpayment,
                // in that order.
                xw.WriteEndElement();
                xw.WriteEndElement();
                xw.WriteEndElement();
            }
            // Reset for each return, so a value set for an earlier company cannot carry over into
            // this company's BankAccountDetail.
            refundDisbursementCd = 0;
            // The bank section is written only for a balance due with CheckBox15_2 set to "1".
            // Both bank values must be non-empty for AcctInfo to be written.
            if(Convert.ToDecimal(data941._2020Box15)>0 && data941._2020CheckBox15_2 == "1")
            {
                xw.WriteStartElement("BankDepositaryOption");
                if (!data941.routing_number.Equals("") && !data941.account_number.Equals(""))
                {
                    xw.WriteStartElement("AcctInfo");
                    xw.WriteElementString("RoutingTransitNum", data941.routing_number);
                    xw.WriteElementString("BankAccountNum",data941.account_number);
                    xw.WriteElementString("AcctInfoPeriodEndingDt", data941.strElectronicPostmark);
                    xw.WriteEndElement();
                }
                xw.WriteStartElement("RefundDisbursement");
                xw.WriteElementString("RefundDisbursementMethodCd", "EFT");
                xw.WriteStartElement("RefundBankAcctGrp");
                // When both bank values are present, the account details go into the group and
                // refundDisbursementCd is set for the later BankAccountDetail block. Without them,
                // only the all-out indicator is written.
                if (data941.routing_number.Length>0 && data941.routing_number !="" && data941.account_number.Length > 0 && data941.account_number != "")
                {
                    xw.WriteElementString("RefundOverpaymentAppliedInd", "X");
                    // This flag is read again after line 15 to decide whether BankAccountDetail is
                    // written. It is kept on the instance and is cleared before the bank section.
                    refundDisbursementCd = 2;
                    xw.WriteElementString("BankDepositaryAccountCd", 
                        "2");
                    xw.WriteElementString("RoutingTransitNum", data941.routing_number);
                    xw.WriteElementString("BankAccountNum", data941.account_number);
                }              
                else
                {
                    xw.WriteElementString("OverpaymentAllOutWithReturnInd", "X");
                }
               // Closes RefundBankAcctGrp, RefundDisbursement and BankDepositaryOption.
               xw.WriteEndElement();
               xw.WriteEndElement();
               xw.WriteEndElement();
            }

            xw.WriteStartElement("PINData");
            xw.WriteStartElement("ZipFileDeviceDetail");
            xw.WriteElementString("IPAddressTxt", data941._2020IpAddress);
            xw.WriteEndElement();
            // ZipServer and ZipClient both get a local clock reading in the same format.
            xw.WriteElementString("ZipServer", DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ssZ"));
            xw.WriteElementString("ZipClient", DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ssZ"));
            // The Windows standard time zone name is mapped to a short label. Any name not listed
            // here falls back to Pacific.
            TimeZone time = TimeZone.CurrentTimeZone;
            String tz = time.StandardName.ToString();
            if (tz == "Mid-Atlantic Standard Time")
            {
                xw.WriteElementString("ClientTimeZone", "Atlantic");
            }
            else if (tz == "Central Standard Time")
            {
                xw.WriteElementString("ClientTimeZone", "Central");
            }
            else if (tz == "Eastern Standard Time")
            {
                xw.WriteElementString("ClientTimeZone", "Eastern");
            }
            else if (tz == "Greenwich Standard Time")
            {
                xw.WriteElementString("ClientTimeZone", "GMT");
            }
            else if (tz == "Hawaii Standard Time")
            {
                xw.WriteElementString("ClientTimeZone", "Hawaii");
            }
            else if (tz == "Mountain Standard Time")
            {
                xw.WriteElementString("ClientTimeZone", "Mountain");
            }
            else if (tz == "Pacific Standard Time")
            {
                xw.WriteElementString("ClientTimeZone", "Pacific");
            }
            else
            {
                xw.WriteElementString("ClientTimeZone", "Pacific");
            }
                // fileCounter was already incremented in composeXML before this call, so the first
                // return of a new instance gets 2 and the third gets 4.
                xw.WriteElementString("OriginalSequenceNum", (this.fileCounter + 1).ToString());
            xw.WriteElementString("SequenceNum", "0001");
            // A non-empty id from GetSha256DeviceId is written as both DeviceId and
            // OriginalDeviceId. An empty result switches to the two fixed values below.
            security securityInfo = new security();
            String deviceId = securityInfo.GetSha256DeviceId();
            if (deviceId != "")
            {
                xw.WriteElementString("DeviceId", deviceId);
                xw.WriteElementString("OriginalDeviceId", deviceId);
            }
            else
            {
                xw.WriteElementString("DeviceId", "68f28dc1b0a7591c52784beb51810cbcbef258f3271a41aa9dbe8dc176d981c1");
                xw.WriteElementString("OriginalDeviceId", "078acf288786c3ad6977364e1b0b60a0103e167f457ad78a36cb7f2b2601cac7");
            }
            // Closes PINData. TaxPeriodEndDate and Filer follow as siblings inside ReturnHeader.
            xw.WriteEndElement();

            xw.WriteElementString("TaxPeriodEndDate", data941.strTaxPeriodEndDate);

            xw.WriteStartElement("Filer");

            xw.WriteElementString("EIN", data941.strBusinessEIN);

            xw.WriteStartElement("BusinessName");
            xw.WriteElementString("BusinessNameLine1Txt", data941.strBusinessName1);
            xw.WriteEndElement();

            // The name control is upper-cased here; validation only checked that it is not empty.
            xw.WriteElementString("BusinessNameControlTxt", data941.strBusinessNameControl.ToUpper());

            xw.WriteStartElement("USAddress");
            xw.WriteElementString("AddressLine1Txt", data941.strBusinessAddressLine1);
            xw.WriteElementString("CityNm", data941.strBusinessCity);
            xw.WriteElementString("StateAbbreviationCd", data941.strBusinessState);
            xw.WriteElementString("ZIPCd", data941.strBusinessZipCode);

            xw.WriteEndElement();
            xw.WriteEndElement();

            xw.WriteStartElement("PrincipalPaidEmployerBusinessGrp");

            // A signature on file selects option 1 here and the ThirdPartyDesignee block below.
            // Without one, option 2 and the USPreparerDetail block are written. Both tests read
            // the same field, so the two choices always agree.
            xw.WriteElementString("PTIN", preaparer.EFIN);
            if (!data941.strSignerSignature.Length.Equals(0))
            {
                xw.WriteElementString("SignatureOptionCd", "1");
            }
            else
            {
                xw.WriteElementString("SignatureOptionCd", "2");
            }
            xw.WriteEndElement();

            if (!data941.strSignerSignature.Length.Equals(0))
            {
                xw.WriteStartElement("ThirdPartyDesignee");
                xw.WriteElementString("DesigneeName", data941.strSignerName);
                xw.WriteElementString("DesigneePhoneNum", data941.strSignerPhone);
                xw.WriteElementString("SignatureImage", data941.strSignerSignature);
                xw.WriteElementString("Ts", DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ssZ"));
                xw.WriteElementString("TimeZoneCd", "Eastern");
                xw.WriteEndElement();
            }
            else
            {
                xw.WriteStartElement("USPreparerDetail");
                xw.WriteElementString("PTIN", preaparer.EPIN);
                xw.WriteElementString("FirmNm", "SAMPLE PREPARER FIRM");
                xw.WriteElementString("FirmPhoneNum", "0000000000");
                xw.WriteEndElement();
            }
            xw.WriteElementString("StandardIndustryClassificationCd", "6116");
            // Closes ReturnHeader.
            xw.WriteEndElement();

            // There are two nested IRS941 elements. The outer one carries documentCount; the inner
            // one carries documentId and the form lines. The inner one is closed before the
            // Schedule B block, so that block sits beside it inside the outer element.
            xw.WriteStartElement("IRS941");
            xw.WriteAttributeString("documentCount", data941.strDocumentCount);

            xw.WriteStartElement("IRS941");
            xw.WriteAttributeString("documentId", data941.IRS941strDocumentId);
            xw.WriteElementString("Line1NumberOfEmployees", data941._2020Box1);
            xw.WriteElementString("Line2Wages", data941._2020Box2);
            xw.WriteElementString("Line3TipsTaxableSocSecMedicare",data941._2020Box3);
            if (data941.WagesNotSubjToSSMedicareTaxes == "1")
            {
                xw.WriteElementString("Line4Checkbox", data941._2020CheckBox4);
            }
            if (Convert.ToDecimal(data941._2020Box5a) != 0 ||
                Convert.ToDecimal(data941._2020Box5a1) != 0 ||
                Convert.ToDecimal(data941._2020Box5a2) != 0 ||
                Convert.ToDecimal(data941._2020Box5b) != 0 ||
                Convert.ToDecimal(data941._2020Box5c) != 0 ||
                Convert.ToDecimal(data941._2020Box5d) != 0)
            {
                xw.WriteStartElement("Line5aTaxableSocSecWagesGrp");
                xw.WriteElementString("TaxableSocSecWagesAmt",data941._2020Box5a);
                xw.WriteElementString("TaxRatePct", data941._2020Box5a_1);
                xw.WriteEndElement();
                xw.WriteStartElement("Line5cTaxableMedicareWagesGrp");
                xw.WriteElementString("MedicareWagesTipsAmt", data941._2020Box5b);
                xw.WriteElementString("TaxRatePct", data941._2020Box5b_1);
                xw.WriteEndElement();
                xw.WriteStartElement("Line5dTaxableAddlMedicareWagesGrp");
                xw.WriteElementString("AddlMedicareWagesTipsAmt", data941._2020Box5c);
                xw.WriteElementString("TaxRatePct", data941._2020Box5c_1);
                xw.WriteEndElement();
                xw.WriteStartElement("SSMedicareQlfTipsAmt");
                xw.WriteElementString("Amt", data941._2020Box5d);
                xw.WriteElementString("TaxRatePct", data941._2020Box5d_1);
                xw.WriteEndElement();
                xw.WriteElementString("TaxableSSTaxAmt", data941._2020Box5e);
            }
            xw.WriteElementString("SickPayFractionsOfCentsAdjAmt", data941._2020Box5f);
            xw.WriteElementString("Line6TotalSocSecMedicareTips", data941._2020Box6);
            xw.WriteElementString("Line7CurrentQtrSickPayAmt", data941._2020Box7);
            xw.WriteElementString("TotalSocSecMedicareSickPayAmt", data941._2020Box8);
            xw.WriteElementString("EligibleERTCWagesAmt", data941._2020Box9);
            xw.WriteElementString("Line11SocSecMedicareTaxAdjAmt", data941._2020Box10);
            xw.WriteElementString("Line12TotalTaxesAmt", data941._2020Box12);
            xw.WriteElementString("Line13aDeferredSocSecMedicareTaxAmt", data941._2020Box13a);
            if (Convert.ToDecimal(data941._2020Box15) == 0)
            {
                xw.WriteElementString("Line14TotalTaxesAfterAdjAmt", data941._2020Box14);
            }
            else
            {
                xw.WriteStartElement("Line15BalanceDueGrp");
                xw.WriteElementString("BalanceDueAmt", data941._2020Box15);
                // Each indicator is written only when its checkbox holds "1".
                if(data941._2020CheckBox15_1 == "1") xw.WriteElementString("LessThan2500DollarsInd", data941._2020CheckBox15_1);
                if (data941._2020CheckBox15_2 == "1") xw.WriteElementString("TaxLiabilityAccuracyInd", data941._2020CheckBox15_2);

                xw.WriteEndElement();
            }

            // The flag is set earlier in the BankDepositaryOption block, so this detail appears
            // only when that block wrote an account.
            if (refundDisbursementCd == 2)
            {
                if (data941.routing_number.Length > 0 && data941.routing_number != ""  && data941.account_number.Length > 0 && data941.account_number != "" )
                {
                    xw.WriteStartElement("BankAccountDetail");
                    xw.WriteElementString("RoutingTransitNum", data941.routing_number);
                    // The account type checks use upper-case "X". If neither checkbox holds it, no
                    // BankAccountType element is written.
                    if(data941._2020CheckBox15_3 == "X")
                    {
                        xw.WriteElementString("BankAccountType", "Checking");
                    }
                    else if (data941._2020CheckBox15_4 == "X")
                    {
                        xw.WriteElementString("BankAccountType", "Saving");
                    }
                    xw.WriteElementString("BankAccountNum", data941.account_number);
                    xw.WriteEndElement();
                }
            }


            // The depositor checks use lower-case "x". With CheckBox16_3 set, the monthly
            // indicator is written here and Schedule B follows after the form. With neither 16_1
            // nor 16_3 set, the semiweekly LiabilityTax group is written instead.
            if (data941._2020CheckBox16_1 == "x")
            {
                xw.WriteElementString("MonthlySchedDepositorNonstaterIndTxt", data941._2020CheckBox16_1);
            }
            if (data941._2020CheckBox16_3 == "x")
            {
                xw.WriteElementString("MonthlyScheduleDepositorInd", data941._2020CheckBox16_3);
            }
            else
            {
                if (data941._2020CheckBox16_1 != "x")
                {
                    xw.WriteStartElement("LiabilityTax");
                    xw.WriteElementString("SemiweklyScheduleDepositorInd", data941._2020CheckBox16_2);
                    xw.WriteElementString("June1stSemiweeklyPeriodAmt", data941._2020Box16_1);
                    xw.WriteElementString("July1stSemiweeklyPeriodAmt", data941._2020Box16_2);
                    xw.WriteElementString("TaxPeriodSemiweeklyAmt", data941._2020Box16_3);
                    xw.WriteElementString("Line16TotalTaxAmt", data941._2020Box16_4);
                    xw.WriteEndElement();
                }
            }

            if (data941._2020CheckBox18 == "x")
            {
                xw.WriteElementString("FinalUSWagesInd", data941._2020CheckBox18);
            }

            // Closes the inner IRS941.
            xw.WriteEndElement();

            // Schedule B: each of the three monthly lists is scanned the same way, and a day's
            // number is its list index plus one.
            if (data941._2020CheckBox16_3 == "x")
            {
                xw.WriteStartElement("AllOtherFilers");
                xw.WriteAttributeString("documentId", data941.IRSScheduleBstrDocumentId);
                xw.WriteAttributeString("documentCd", "IRS941schB");

                bool first = true;
                bool included = false;
                int schedule = 0;
                // A month group opens at the first day with an amount above zero, and each such
                // day is written with its number. The group closes with the month total when the
                // index reaches 30, provided at least one day was written; a month with no
                // positive day writes nothing. Example: amounts only at indexes 4 and 19 give days
                // 5 and 20, then the total at index 30.
                for (int cont = 0; cont < data941.lstDailyLiabilityMonth1.Count; cont++)
                {
                    if (Convert.ToDecimal(data941.lstDailyLiabilityMonth1[cont].ToString()) > 0)
                    {
                        if (first)
                        {
                            xw.WriteStartElement("MonthlySchedBTaxLiabilityGrp");
                            xw.WriteElementString("MonthBeginningDate", ScheduleBMonthStart(0));
                            first = false;
                        }
                        schedule = cont + 1;
                        included = true;
                        xw.WriteStartElement("DailyScheduleB");
                        xw.WriteElementString("DailyScheduleOrderNumber", schedule.ToString());
                        xw.WriteElementString("Amt", data941.lstDailyLiabilityMonth1[cont].ToString());
                        xw.WriteEndElement();
                    }
                    if (cont == Convert.ToInt32(30) && included)
                    {
                        xw.WriteElementString("TotalMonthlyTaxLiability", data941.strTotalMonth1Liability);
                        xw.WriteEndElement();
                    }
                }
                first = true;
                included = false;
                for (int cont = 0; cont < data941.lstDailyLiabilityMonth2.Count; cont++)
                {
                    if (Convert.ToDecimal(data941.lstDailyLiabilityMonth2[cont].ToString()) > 0)
                    {
                        if (first)
                        {
                            xw.WriteStartElement("MonthlySchedBTaxLiabilityGrp");
                            xw.WriteElementString("MonthBeginningDate", ScheduleBMonthStart(1));
                            first = false;
                        }
                        schedule = cont + 1;
                        included = true;
                        xw.WriteStartElement("DailyScheduleB");
                        xw.WriteElementString("DailyScheduleOrderNumber", schedule.ToString());
                        xw.WriteElementString("Amt", data941.lstDailyLiabilityMonth2[cont].ToString());
                        xw.WriteEndElement();
                    }
                    if (cont == Convert.ToInt32(30) && included)
                    {
                        xw.WriteElementString("TotalMonthlyTaxLiability", data941.strTotalMonth2Liability);
                        xw.WriteEndElement();
                    }
                }
                first = true;
                included = false;
                for (int cont = 0; cont < data941.lstDailyLiabilityMonth3.Count; cont++)
                {
                    if (Convert.ToDecimal(data941.lstDailyLiabilityMonth3[cont].ToString()) > 0)
                    {
                        if(first)
                        {
                            xw.WriteStartElement("MonthlySchedBTaxLiabilityGrp");
                            xw.WriteElementString("MonthBeginningDate", ScheduleBMonthStart(2));
                            first = false;
                        }
                        schedule = cont + 1;
                        included = true;
                        xw.WriteStartElement("DailyScheduleB");
                        xw.WriteElementString("DailyScheduleOrderNumber", schedule.ToString());
                        xw.WriteElementString("Amt", data941.lstDailyLiabilityMonth3[cont].ToString());
                        xw.WriteEndElement();
                    }
                    if (cont == Convert.ToInt32(30) && included)
                    {
                        xw.WriteElementString("TotalMonthlyTaxLiability", data941.strTotalMonth3Liability);
                        xw.WriteEndElement();
                    }
                }
                // The quarter total is written once, after all three months, inside
                // AllOtherFilers.
                xw.WriteElementString("TotalQuarterlyTaxLiability", data941.TotalQuarterLiability);
                xw.WriteEndElement();
            }

            // Closes the outer IRS941 and then the Form941 root; Close then flushes the file.
            xw.WriteEndElement();
            xw.WriteEndElement();
            xw.Close();
            return true;
        }

        /// <summary>
        /// Builds the first day of a month in the filing quarter as year-MM-01. Example: curQTR = 3
        /// and monthOffset 1 give (3 - 1) * 3 + 1 + 1 = 8, so the result is rYear followed by
        /// "-08-01".
        /// </summary>
        private string ScheduleBMonthStart(int monthOffset)
        {
            return rYear + "-" + ((curQTR - 1) * 3 + 1 + monthOffset).ToString("00") + "-01";
        }

        public override void addToXML()
        {
            
        }
        public override List<ReportInfo> readXML(string inputFile)
        {
            List<ReportInfo> info = new List<ReportInfo>();
            return info;
        }

    }
}
