/*
 * Builds one e-file XML document for each company that Form940Builder returns for a tax year, and
 * bundles the accepted files into a single zip. composeXML drives the run: for each Form940Data it
 * fills the shared fields strFileName and data940, then calls createNewXML. createNewXML takes no
 * arguments and reads those fields together with preaparer, strTaxYear and fileCounter, so they
 * must be set before each call. It writes the manifest header, any payment blocks, the return
 * header, filer and preparer data, the return amounts and, when credit reduction applies, a
 * schedule section whose rates come from CreditRateReduction. After the loop the accepted files
 * are zipped and deleted, and the zip path is returned through strFile.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Xml;
namespace TorsaVan
{
    /// <summary>
    /// Instance fields carry state from composeXML into createNewXML, so createNewXML always works
    /// on the company that composeXML loaded most recently.
    /// </summary>
    class XML940 : XMLutilities
    {
        /// <summary>
        /// Full path of the XML being written; composeXML sets it for each company and createNewXML
        /// both deletes and recreates this path.
        /// </summary>
        private string strFileName;
        private string strZipFileName;
        private string strDataPath;
        /// <summary>
        /// Transmitter folder for the current run, built in composeXML by plain concatenation onto
        /// strDataPath.
        /// </summary>
        private string strCompPath;
        private string strReturnData;
        private string strCustomerId;
        /// <summary>
        /// Company record that createNewXML reads; it is replaced on each pass of the composeXML
        /// loop.
        /// </summary>
        private Form940Data data940;
        /// <summary>
        /// Starts at 0 in the constructor and only grows, so it counts every company across all
        /// composeXML calls on this instance, valid or not.
        /// </summary>
        private int fileCounter;
        /// <summary>
        /// Preparer passed into composeXML; createNewXML reads its EFIN and EPIN from here.
        /// </summary>
        private PreparerInfo preaparer;
        private string strNameControl;
        /// <summary>
        /// Set from strYear in composeXML; it drives TaxYr, TaxPeriodEndDt and the rate lookup in
        /// CreditRateReduction.
        /// </summary>
        public string strTaxYear;
        public XML940()
        {
            WinRegistry WinReg = new WinRegistry();
            PublicVariables PV =  new PublicVariables();
            fileCounter = 0;
            // strCompPath is appended directly to this value with no separator, so the data path
            // must already end with a backslash.
            strDataPath = PV.GetDataPath();
            // The customer id is filled through the ref argument and becomes part of every XML and
            // zip file name.
            WinReg.readCustomerId(ref strCustomerId);
        }
        /// <summary>
        /// Returns the error list that validate940Company fills; validComp receives one description
        /// per accepted company, and strFile is assigned only when at least one company was
        /// accepted.
        /// </summary>
        public override List<ErrorUtilities> composeXML(string strQtr, string strYear, string strTransmitterID, List<string> lstEmpList, ref string strFile, PreparerInfo pr, ref List<string> validComp, string nameControl)
        {
            strNameControl = nameControl;
            List<Form940Data> lstData;
            Form940Builder _940 = new Form940Builder();
            FileUtilities fileUtil = new FileUtilities();
            // Each Form940Data in the returned list becomes one XML file.
            lstData = _940.createXML(strQtr,strYear, strTransmitterID, lstEmpList, pr);
            strCompPath = strDataPath + strTransmitterID + @"\940\";
            StringUtilities strUtil = new StringUtilities();
            preaparer = pr;
            List<string> files = new List<string>();
            List<string> invalidfiles = new List<string>();
            List<string> valid = new List<string>();
            // One random value is shared by every XML file and the zip from this call, so files
            // from the same run carry the same suffix and differ only by EIN.
            var cript = strUtil.RandomPassword();
            List<ErrorUtilities> err = new List<ErrorUtilities>();
            int valid_count = 0;
            int invalid_count = 0;
            strTaxYear = strYear;
            // The anonymous delegate writes to instance fields and captured locals, so the
            // counters and lists are complete only after ForEach returns.
            lstData.ForEach(delegate (Form940Data data1)
            {
                // Incremented before createNewXML runs, so the first company of a new instance
                // reaches createNewXML with fileCounter equal to 1.
                fileCounter = fileCounter + 1;
                data940 = data1;
                // Dashes are removed from the EIN, so "12-3456789" becomes "123456789" in the
                // name; two companies with the same EIN map to the same path, and the later one
                // overwrites the earlier.
                strFileName = strCompPath + @"CALVENIA_940_" + strCustomerId + "_" + data1.strBusinessEIN.Replace("-", "") + "_" + cript + ".xml";
                // A true result sends the company's file into the zip; a false result records the
                // path for deletion and shows a message box for that company.
                if (validate940Company(data1.strCompanyId, ref err))
                {
                    valid.Add("BusinessUnit: " + data1.strCompanyId + " - Name: " + data1.strBusinessName1);
                    files.Add(strFileName);
                    // Must run after strFileName and data940 are set above, because createNewXML
                    // reads only those fields.
                    createNewXML();
                    valid_count++;
                }
                else
                {
                    invalidfiles.Add(strFileName);
                    System.Windows.Forms.MessageBox.Show("Business Unit " + data1.strCompanyId.ToString() + " can not be Eservice filed. Please check log report.",
                                                         "Information",
                                                         System.Windows.Forms.MessageBoxButtons.OK,
                                                         System.Windows.Forms.MessageBoxIcon.Error);
                    invalid_count++;
                }
            });
            // The zip is created only when at least one file was written; otherwise strFile keeps
            // whatever value the caller passed in.
            if (valid_count > 0)
            {
                strZipFileName = strCompPath + @"CALVENIA_940_" + strCustomerId + "_" + cript + @".zip";
                // The loose XML files are deleted only after they have been added to the zip, so
                // this order matters.
                fileUtil.AddFileList(files, strZipFileName);
                strFile = strZipFileName;
                fileUtil.deleteFiles(files);
            }
            if (invalid_count > 0)
            {
                // No file is written for rejected companies in this call, so this only removes a
                // file left at the same path.
                fileUtil.deleteFiles(invalidfiles);
            }
            // Shown after every run, including one in which no company was accepted.
            System.Windows.Forms.MessageBox.Show("Process is done!");
            validComp = valid;
            return err;
        }
        /// <summary>
        /// Always returns true and does not read either argument.
        /// </summary>
        public bool validate940Company(string strCompId, ref List<ErrorUtilities> errorlist)
        {
            return true;
        }

        /// <summary>
        /// Reads strFileName, data940, preaparer, strTaxYear and fileCounter, so composeXML must
        /// set them first; returns true once the file is closed.
        /// </summary>
        public override bool createNewXML()
        {
            try
            {
              // A failure while deleting is only written to the console, and writing then
              // continues with the XmlTextWriter below.
              if (File.Exists(strFileName))
                {
                    File.Delete(strFileName);
                }
            }
            catch (Exception e)
            {
                Console.WriteLine(e);
            }
            // Set whenever a credit reduction or multi-state contribution applies, and checked at
            // the end to decide whether IRS940ScheduleA is written.
            bool HobbsAct=false;
            // UTF8Encoding(false) writes no byte order mark, and the declaration is written by
            // hand on the next lines.
            XmlTextWriter xtw = new XmlTextWriter(strFileName, new System.Text.UTF8Encoding(false));
            xtw.Formatting = Formatting.Indented;
            xtw.WriteProcessingInstruction("xml", "version=\"1.0\" encoding=\"UTF-8\"");
            xtw.WriteStartElement("PostingManifest");
            xtw.WriteAttributeString("xmlns", "http://www.irs.gov/efile");
            xtw.WriteAttributeString("xmlns:efile", "http://www.irs.gov/efile");
            xtw.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance");
            xtw.WriteAttributeString("xsi:schemaLocation", "http://www.irs.gov/efile ../Common/PostingManifest/PostingManifest.xsdd");
            xtw.WriteAttributeString("returnVersion", "2021v5.0");

            //Header
            xtw.WriteStartElement("Header");
            xtw.WriteAttributeString("softwareId", "8598");
            xtw.WriteElementString("softwareVersionNum", "2021-v2.0");
            xtw.WriteElementString("ReceiptId", data940.strElectronicPostmark);
            xtw.WriteElementString("manifestVersionNum", "2021v1.0");
            xtw.WriteElementString("charSet", "UTF-8");
            // The payment block is written when both amounts are zero, when a balance is due, or
            // when an overpayment goes to the next return; for example, an overpayment of 50 with
            // only the refund flag skips it. Convert.ToDecimal throws FormatException on an empty
            // or non-numeric amount.
            if ((Convert.ToDecimal(data940.strOverpaymentAmt) == 0 && Convert.ToDecimal(data940.strBalanceDue) == 0) || Convert.ToDecimal(data940.strBalanceDue) > 0 
                || (Convert.ToDecimal(data940.strOverpaymentAmt) > 0 && data940.strApplyToNextReturn == "X"))
            {
                xtw.WriteStartElement("MethodOfPayment");
                    xtw.WriteStartElement("ACHCredit");
                    xtw.WriteElementString("TrnTypeCd", "21");
                    xtw.WriteStartElement("BankInfo");
                    xtw.WriteElementString("ABARoutingTransitNum", "090909097");
                    xtw.WriteEndElement();
                xtw.WriteEndElement();
            xtw.WriteEndElement();
            }
            // Runs independently of the block above, so an overpayment with both the refund flag
            // and the apply-to-next flag set writes both blocks.
            if (Convert.ToDecimal(data940.strOverpaymentAmt) > 0 && data940.strRefund == "X") { 
                xtw.WriteStartElement("PartOfPaymentExceedingBalance"); 
                // ACHDebit is written only when both the routing and the account number are
                // non-empty; the ACHCredit below writes the account, or a routing placeholder when
                // either is missing.
                if (data940.routing_number.Length > 0 && data940.account_number.Length > 0)
                {
                    xtw.WriteStartElement("ACHDebit");
                        xtw.WriteElementString("ABARoutingTransitNum", data940.routing_number);
                        xtw.WriteElementString("BankAccountNum", data940.account_number); 
                        xtw.WriteElementString("PersonalIdentificationNum", data940.strElectronicPostmark);
                    xtw.WriteEndElement();
                }
                xtw.WriteStartElement("ACHCredit");
                    xtw.WriteElementString("TrnTypeCd", "21");
                    xtw.WriteStartElement("BankInfo");
                    if (data940.routing_number.Length > 0 && data940.account_number.Length > 0)
                    {
                        xtw.WriteElementString("ABARoutingTransitNum", data940.routing_number);
                        xtw.WriteElementString("BankAccountNum", data940.account_number);
                    }
                    else
                    {
                        xtw.WriteElementString("ABARoutingTransitNum", "000000000");
                    }               
                    xtw.WriteEndElement();
                xtw.WriteEndElement();
            xtw.WriteEndElement();
            }
            
            //Return Header
            xtw.WriteStartElement("ReturnHeader");
            xtw.WriteStartElement("TimeStamp");
                xtw.WriteElementString("IPAddress", data940._2020IpAddress);
            xtw.WriteEndElement(); //"TimeStamp" [end]
            // Both timestamps come from the local clock in yyyyMMdd form, so they hold the same
            // date and no time of day.
            xtw.WriteElementString("UTCTs", DateTime.Now.ToString("yyyyMMdd"));
            xtw.WriteElementString("LocalTs", DateTime.Now.ToString("yyyyMMdd"));
            var timeZone = System.TimeZone.CurrentTimeZone;
            // The standard name is used rather than the daylight name, so the code does not change
            // during daylight saving time.
            var TimeZone = timeZone.StandardName.ToString();
            if (TimeZone == "Atlantic Standard Time")
            {
                xtw.WriteElementString("UTCOffsetCd", "4"); //Puerto Rico Minus 4 hours
            }
            else if (TimeZone == "Alaskan Standard Time")
            {
                xtw.WriteElementString("UTCOffsetCd", "9"); //Alaskan Minus 9 hours
            }
            else if (TimeZone == "Mountain Standard Time")
            {
                xtw.WriteElementString("UTCOffsetCd", "7"); //Mountain Minus 7 hours
            }
            else if (TimeZone == "Pacific Standard Time")
            {
                xtw.WriteElementString("UTCOffsetCd", "8"); //Pacific Minus 8 hours
            }
            else if (TimeZone == "Hawaiian Standard Time")
            {
                xtw.WriteElementString("UTCOffsetCd", "10"); //Hawaiian Minus 10 hours
            }
            else if (TimeZone == "Newfoundland Standard Time")
            {
                xtw.WriteElementString("UTCOffsetCd", "3.5"); //Newfoundland Minus 3 hours 30 min
            }
            else
            {
                // Any name not matched above, including Central, falls through to this value.
                xtw.WriteElementString("UTCOffsetCd", "5"); //Eastern Time Minus 5 hours
            }
            // fileCounter was already incremented by composeXML, so the first company on a new
            // instance gets the key "2", and keys keep rising across runs.
            xtw.WriteElementString("TransmissionCorrelationKey", (fileCounter + 1).ToString());
            xtw.WriteElementString("AgentTransmissionId", "999999999999999999999999");
            security security =  new security();
            // A non-empty hash is written as both DeviceId and TransmitterId; an empty result
            // writes the fixed placeholder to both.
            var serialNumber = security.GetSha256DeviceId();
            if (serialNumber != "")
            {
                xtw.WriteElementString("DeviceId", serialNumber);
                xtw.WriteElementString("TransmitterId", serialNumber);
            }
            else
            {
                xtw.WriteElementString("DeviceId", "9999999999999999");
                xtw.WriteElementString("TransmitterId", "9999999999999999");
            }
            xtw.WriteEndElement(); //Return Header [end]
            xtw.WriteElementString("TaxYr", strTaxYear);
            xtw.WriteStartElement("Filer");
            xtw.WriteElementString("EIN", data940.strBusinessEIN);
            
            //BusinessName Type
            xtw.WriteStartElement("BusinessName");
            xtw.WriteElementString("BusinessNameLine1Txt", data940.strBusinessName1);
            xtw.WriteEndElement();
            
            // The name control comes from data940 and is upper-cased here; the strNameControl
            // parameter saved by composeXML is not read in this method.
            xtw.WriteElementString("BusinessNameControlTxt", data940.strBusinessNameControl.ToUpper());

            //AddressType US Type
            xtw.WriteStartElement("USAddress");
            xtw.WriteElementString("AddressLine1Txt", data940.strBusinessAddressLine1);
            xtw.WriteElementString("CityNm", data940.strBusinessCity);
            xtw.WriteElementString("StateAbbreviationCd", data940.strBusinessState);
            xtw.WriteElementString("ZIPCd", data940.strBusinessZipCode);
            xtw.WriteEndElement();
            
            xtw.WriteEndElement(); //"Filer" tend]
            
            xtw.WriteStartElement("Preparer");
            xtw.WriteElementString("EFIN", preaparer.EFIN);
            
            //PersonNameType
            if (!data940.strSignerSignature.Length.Equals(0)) { xtw.WriteElementString("PersonName", "Jane Sample"); }
            else { xtw.WriteElementString("PersonName", "N/A"); }

            xtw.WriteEndElement();
            if (!data940.strSignerSignature.Length.Equals(0))
            {
                xtw.WriteStartElement("ThirdPartyDesignee");
                xtw.WriteElementString("DsgneName", data940.strSignerName);
                xtw.WriteElementString("DsgnatPhoneNum", data940.strSignerPhone);
                xtw.WriteElementString("DsgneSelectedPIN", data940.strSignerSignature);
                // Uses the 12-hour clock, so 2:05 PM gives "0205".
                xtw.WriteElementString("PersonalIdentificationNum", DateTime.Now.ToString("hhmm"));
                xtw.WriteElementString("IPPINNum", "0.0.0.0");
                xtw.WriteEndElement();
            }
            else
            {
                xtw.WriteStartElement("SelfSelectPIN");
                xtw.WriteElementString("PresentEmployerPIN", preaparer.EPIN);
                xtw.WriteElementString("ExpurgatedPTIN", "1230456789");
                xtw.WriteElementString("IndividualProviderPIN", "88888888");
                xtw.WriteEndElement();
            }
            // The period end is built by appending month and day to strTaxYear, so a year of
            // "2023" gives "20231231".
            xtw.WriteElementString("TaxPeriodEndDt", strTaxYear + "1231");
            xtw.WriteEndElement(); //Header [end]
            //ReturnData
            xtw.WriteStartElement("ReturnData");
            xtw.WriteAttributeString("documentCnt", data940.strDocumentCount);
            xtw.WriteStartElement("IRS940");
            xtw.WriteAttributeString("documentId", data940.IRS940strDocumentId);
            if (data940.strSuccessorEmployer == "X") xtw.WriteElementString("SuccessorEmployerInd", data940.strSuccessorEmployer);
            if (data940.strNoPayments == "X") xtw.WriteElementString("NewSuccessorNoPaymentInd", data940.strNoPayments);
            if (data940.strFinalReturn == "X") xtw.WriteElementString("FinalPayrollInd", data940.strFinalReturn);
            // No single state plus a multi-state contribution marks Schedule A as needed; a single
            // state sets HobbsAct only if it is a credit reduction state and the no-payments flag
            // is not set.
            if (data940.strSingleStateCode == "" && data940.strMultiStateContribution == "X")
            {
                HobbsAct = true;
                xtw.WriteStartElement("AddDeductContributionToTaxRt");
                xtw.WriteAttributeString("documentId", data940.IRSScheduleAstrDocumentId);
                xtw.WriteAttributeString("documentName", "IRS940ScheduleA");
                xtw.WriteString("X");
                xtw.WriteEndElement();
            }
            else
            {
                xtw.WriteElementString("SingleStateCd", data940.strSingleStateCode);
                StringUtilities StringUtil = new StringUtilities();
                if (StringUtil.checkCreditReductionState(data940.strSingleStateCode.ToString()))
                {
                    if (data940.strNoPayments != "X") HobbsAct = true;
                }
            }
            // The credit reduction flag writes its own element and sets HobbsAct regardless of the
            // state branch above.
            if (data940.strCreditReduction == "X")
            {
                xtw.WriteStartElement("AddDeductCreditReductionRt");
                xtw.WriteAttributeString("documentId", data940.IRSScheduleAstrDocumentId);
                xtw.WriteAttributeString("documentName", "IRS940ScheduleA");
                xtw.WriteString(data940.strCreditReduction);
                xtw.WriteEndElement();
                HobbsAct = true;
            }
            xtw.WriteElementString("TotalPaymentsAmt", data940.strTotalWages);
            // The exempt indicators are written only when the exempt amount string is non-empty,
            // even if it is "0".
            if (data940.strExemptWagesAmt != "")
            {
                xtw.WriteElementString("ExemptPaymentsAmt", data940.strExemptWagesAmt);
                if (data940.strFringeBenefits == "X") xtw.WriteElementString("FringeBenefitsInd", data940.strFringeBenefits);
                if (data940.strGroupTermLifeIns == "X") xtw.WriteElementString("GroupTermLifeInsuranceInd", data940.strGroupTermLifeIns);
                if (data940.strRetirementPension == "X") xtw.WriteElementString("RetirementPensionInd", data940.strRetirementPension);
                if (data940.strDependentCare == "X") xtw.WriteElementString("DependentCareProvidedInd", data940.strDependentCare);
                if (data940.strOtherExemption == "X") xtw.WriteElementString("OtherExemptionInd", data940.strOtherExemption);
            }
            xtw.WriteElementString("ExcessOver7000Amt", data940.strWagesOverLimitAmt);
            xtw.WriteElementString("TotalExemptPaymentsAmt", data940.strTotalExemptWagesAmt);
            xtw.WriteElementString("TaxableSocSecTaxWagesAmt", data940.strTotalTaxableWagesAmt);
            xtw.WriteElementString("FUTATaxBeforeAdjAmt", data940.strFUTATaxBeforeAdjustmentsAmt);
            xtw.WriteElementString("AdjustmentTotalAmt", "0");
            // When both the FUTA adjustment and the credit reduction are zero, only the general
            // adjustment amount is written; otherwise both specific amounts are written.
            if (Convert.ToDecimal(data940.strFUTAAdjustmentAmt) == 0 && Convert.ToDecimal(data940.strCreditReductionAmt) == 0)
            {
                xtw.WriteElementString("FUTATaxAdjustmentAmt", data940.strAdjustmentAmt);
            }
            else
            {
                xtw.WriteElementString("FUTATaxAdjustmentAmt",data940.strFUTAAdjustmentAmt);
                xtw.WriteElementString("CreditReductionAmt", data940.strCreditReductionAmt);
            }
            xtw.WriteElementString("FUTATaxAfterAdjustmentsAmt", data940.strFUTATaxAfterAdjustments);
            xtw.WriteElementString("TotalTaxDepositedAmt", data940.strTotalTaxDepositedAmt);
            // An overpayment of exactly zero writes the balance due; a nonzero overpayment writes
            // OverpaidAmt.
            if (Convert.ToDecimal(data940.strOverpaymentAmt) == 0) {
                xtw.WriteElementString("BalanceDueAmt", data940.strBalanceDue); 
            }
            else
            {
                if (Convert.ToDecimal(data940.strOverpaymentAmt) != 0)
                {
                    xtw.WriteStartElement("OverpaidAmt");
                        xtw.WriteElementString("OverpaymentAmt", data940.strOverpaymentAmt);
                        if (data940.strApplyToNextReturn == "X") xtw.WriteElementString("ApplyToNextReturnInd", data940.strApplyToNextReturn);
                        if (data940.strRefund== "X") xtw.WriteElementString("RefundOfOverpaymentInd", data940.strRefund);
                    xtw.WriteEndElement();
                } 
            }
            // The four quarterly amounts and the total are copied as given, with no check that
            // they add up.
            xtw.WriteElementString("Quarter1LiabilityNum", data940.strQuarter1LiabilityAmt);
            xtw.WriteElementString("Quarter2LiabilityNum", data940.strQuarter2LiabilityAmt);
            xtw.WriteElementString("Quarter3LiabilityNum", data940.strQuarter3LiabilityAmt);
            xtw.WriteElementString("Quarter4LiabilityNum", data940.strQuarter4LiabilityAmt);
            xtw.WriteElementString("TotalYearLiabilityNum", data940.strTotalYearLiabilityAmt);
            xtw.WriteEndElement(); //IRS 940 [end]
            // The comparison is on the string, so only the exact text "0.00" suppresses Schedule
            // A; "0" or "0.0" would still write it.
            if ((data940.strCreditReduction == "X" || HobbsAct) && data940.strTotalWages != "0.00")
                {
                    xtw.WriteStartElement("IRS940ScheduleA");
                    xtw.WriteAttributeString("documentId", data940.IRSScheduleAstrDocumentId);
                    xtw.WriteAttributeString("documentName", "IRS940ScheduleA");
                    bool isCreditReductionState = false;
                    // The flag becomes true if any listed state is a credit reduction state while
                    // a single state is set, or for any non-empty list when there is no single
                    // state and the multi-state flag is set.
                    for (int s = 0; s < data940.CreditReductionStateCode.Count; s++)
                    {
                        StringUtilities StringUtil = new StringUtilities();
                        if ((StringUtil.checkCreditReductionState(data940.CreditReductionStateCode[s].ToString())
                            && data940.strSingleStateCode != "")
                            || ((data940.strSingleStateCode == "" && data940.strMultiStateContribution == "X")))
                        {
                            isCreditReductionState = true;
                        }
                    }
                    // With no single state and no multi-state flag, the rows and totals are
                    // skipped and the schedule element is left empty apart from its attributes.
                    if (((data940.strSingleStateCode == "") && ((data940.strMultiStateContribution == "X"))
                        && isCreditReductionState)
                        || data940.strSingleStateCode != "")
                    {
                        // CreditReductionWagesAmt and CreditReductionAmt are read at the same
                        // index j, so both lists must be at least as long as
                        // CreditReductionStateCode.
                        for (int j = 0; j < data940.CreditReductionStateCode.Count; j++)
                        {
                            StringUtilities StringUtil = new StringUtilities();
                            // With no single state, every listed state gets a row; with a single
                            // state, only the credit reduction states do.
                            if ((StringUtil.checkCreditReductionState(data940.CreditReductionStateCode[j].ToString())
                                && data940.strSingleStateCode != "")
                                || (data940.strSingleStateCode == "")){
                                xtw.WriteStartElement("IRS940ScheduleARows");
                                xtw.WriteElementString("CreditReductionStateCd", data940.CreditReductionStateCode[j].ToString());
                                xtw.WriteElementString("CreditReductionWagesAmt", data940.CreditReductionWagesAmt[j].ToString());
                                xtw.WriteElementString("CreditReductionRt", CreditRateReduction(data940.CreditReductionStateCode[j].ToString()));
                                xtw.WriteElementString("CreditReductionAmt", data940.CreditReductionAmt[j].ToString());
                                xtw.WriteEndElement();
                            }
                        }
                        xtw.WriteElementString("TotalCreditReductionWagesAmt", data940.strTotalCreditReductionWages);
                        xtw.WriteElementString("TotalCreditReductionAmt", data940.strTotalCreditReductionAmt);
                    }
                    xtw.WriteEndElement();
                    
                }
                xtw.WriteEndElement(); //ReturnData [end]
            // Closes the PostingManifest root element opened at the top.
            xtw.WriteEndElement();
            // Close flushes the writer and releases the file.
            xtw.Close();
            return true;
        }
        /// <summary>
        /// Looks up the rate by strTaxYear and state as text; a year with no block returns the
        /// empty string, and within a known year any state not listed takes that year's default.
        /// </summary>
        private string CreditRateReduction(string state)
        {
            string creditRate = "";
            if (strTaxYear == "2020")
            {
                // In this year only NJ differs, so "NJ" gives "0.029" and every other state
                // "0.027".
                if (state == "NJ")
                {
                    creditRate = "0.029";
                }
                else
                {
                    creditRate = "0.027";
                }
            }
            if (strTaxYear == "2021")
            {
                if (state == "AL")
                {
                    creditRate = "0.019";
                }
                else if (state == "FL")
                {
                    creditRate = "0.001";
                }
                else if (state == "HI")
                {
                    creditRate = "0.001";
                }
                else if (state == "NJ")
                {
                    creditRate = "0.011";
                }
                else
                {
                    creditRate = "0.009";
                }
            }
            if (strTaxYear == "2022")
            {
                if (state == "AK")
                {
                    creditRate = "0.018";
                }
                else { creditRate = "0.006"; }
            }
            if (strTaxYear == "2023")
            {
                // The default is set first and the later checks overwrite it, so "CA" ends as
                // "0.034" and an unlisted state keeps "0.006".
                creditRate = "0.006";
                if (state == "CA")
                {
                    creditRate = "0.034";
                }
                if (state == "IL")
                {
                    creditRate = "0.027";
                }
                if (state == "CT")
                {
                    creditRate = "0.019";
                }
                if (state == "NJ")
                {
                    creditRate = "0.019";
                }
                if (state == "OR")
                {
                    creditRate = "0.011";
                }
            }
            return creditRate;
        }
        public override void addToXML()
        {
            
        }
        /// <summary>
        /// Returns a new empty list without opening inputFile.
        /// </summary>
        public override List<ReportInfo> readXML(string inputFile)
        {
            List<ReportInfo> lstReport = new List<ReportInfo>();
            return lstReport;
        }
    }
}
