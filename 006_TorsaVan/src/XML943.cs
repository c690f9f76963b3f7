/*
 * Builds one XML Form 943 return file for each company record and packs the valid files into a
 * single zip. composeXML gets the records from Form943Builder. For each record it stores the
 * record in data943, sets strFileName, checks the required business fields, and then calls
 * createNewXML. createNewXML writes the header and return data, and adds Schedule A for semiweekly
 * depositors. The writer methods take no record argument and read only instance fields (data943,
 * preaparer, strTaxYear, fileCounter, scheduleADataList), so those fields must be set before
 * createNewXML runs. After the loop, the valid .ESF files are zipped under one name and then
 * deleted, and the files of invalid records are deleted too.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Text;
using System.Security.Cryptography;

using TorsaVan;
using System.Xml;
using System.Security;
using Microsoft.SqlServer.Server;
using static TorsaVan.security;

namespace TorsaVan
{
    /// <summary>
    /// The fields carry state from composeXML to the writer methods, so each write reflects
    /// whichever record and preparer composeXML assigned last.
    /// </summary>
    class XML943 : XMLutilities
    {
        #region "Variables"
            /// <summary>
            /// Full path of the .ESF file for the current record; assigned in the composeXML loop
            /// just before createNewXML opens it for writing.
            /// </summary>
            string strFileName;
            /// <summary>
            /// Copied from the strYear argument of composeXML and written unchanged as TaxYr in the
            /// header.
            /// </summary>
            string strTaxYear;
            string strNameControl;

            /// <summary>
            /// Base data folder read from PublicVariables in the constructor; it is the prefix of
            /// strCompPath.
            /// </summary>
            string strDataPath;
            string strCustomerId;
            /// <summary>
            /// Output folder for the .ESF files and the zip, built as strDataPath + transmitter id
            /// + "\\fire_941", for example "D:\\Data\\" + "T1" gives "D:\\Data\\T1\\fire_941".
            /// </summary>
            string strCompPath;
            string strZipFileName;

            /// <summary>
            /// Record currently being written; validate943Company and every Compose and Display
            /// method read their values from it.
            /// </summary>
            private Form943Data data943;
            /// <summary>
            /// Preparer passed to composeXML; its EFIN is written as PTIN and its EPIN goes in the
            /// PIN block when the record has no signature.
            /// </summary>
            PreparerInfo preaparer;

            /// <summary>
            /// Filled through the ref argument of Form943Builder.createXML; ComposeScheduleA falls
            /// back to this list only when the current record's own scheduleA is null.
            /// </summary>
            List<_943ScheduleA> scheduleADataList;

            /// <summary>
            /// Counts records across every composeXML call and is reset only by the constructor; it
            /// is incremented before each write, so the first record writes ExtensionAttachmentId
            /// "2" (fileCounter 1 plus 1).
            /// </summary>
            int fileCounter;
        XMLutil xm;
        #endregion

        /// <summary>
        /// Checks five required fields of data943, not of strCompId, which only tags the errors.
        /// Every missing field adds its own entry to errorlist, so one record can report several
        /// errors. data943 must already be set, and a null field would throw on Length rather than
        /// count as missing.
        /// </summary>
        public bool validate943Company(string strCompId, ref List<ErrorUtilities> errorlist)
        {
            // strCompId = tax id
            bool blValid = true;

            // Business EIN
            if (data943.strBusinessEIN.Length.Equals(0))
            {
                ErrorUtilities strValue = new ErrorUtilities();
                strValue.strBusinessID = strCompId;
                strValue.Error = "Missing Business EIN";

                errorlist.Add(strValue);
                blValid = false;
            }

            // Business Name 1
            if (data943.strBusinessName1.Length.Equals(0))
            {
                ErrorUtilities strValue = new ErrorUtilities();
                strValue.strBusinessID = strCompId;
                strValue.Error = "Missing Business Name";

                errorlist.Add(strValue);
                blValid = false;
            }

            // Business City
            if (data943.strBusinessCity.Length.Equals(0))
            {
                ErrorUtilities strValue = new ErrorUtilities();
                strValue.strBusinessID = strCompId;
                strValue.Error = "Missing Business City";

                errorlist.Add(strValue);
                blValid = false;
            }

            // Business Address
            if (data943.strBusinessAddressLine1.Length.Equals(0))
            {
                ErrorUtilities strValue = new ErrorUtilities();
                strValue.strBusinessID = strCompId;
                strValue.Error = "Missing Business Address";

                errorlist.Add(strValue);
                blValid = false;
            }

            // Business Zip Code
            if (data943.strBusinessZipCode.Length.Equals(0))
            {
                ErrorUtilities strValue = new ErrorUtilities();
                strValue.strBusinessID = strCompId;
                strValue.Error = "Missing Zip Code";

                errorlist.Add(strValue);
                blValid = false;
            }

            // True only when none of the five checks added an error; errorlist keeps any entries
            // added by earlier records.
            return blValid;
        }


        #region Override Functions

        /// <summary>
        /// Drives the batch: builds the records, writes a file for each valid one, zips them and
        /// returns the collected validation errors. strFile is changed only when at least one
        /// record is valid. validComp is replaced with lines of the form "id: name" for the valid
        /// records.
        /// </summary>
        public override List<ErrorUtilities> composeXML(string strQtr, string strYear,
            string strTransmitterID, List<string> lstEmpList, ref string strFile,
            PreparerInfo pr, ref List<string> validComp, string nameControl)
        {
            List<Form943Data> lst943Data = new List<Form943Data>();
            Form943Builder file943 = new Form943Builder();

            FileUtilities fu = new FileUtilities();
            List<ErrorUtilities> err = new List<ErrorUtilities>();

            int valid_count = 0;
            int invalid_count = 0;
            strTaxYear = strYear;
            strNameControl = nameControl;

            // create lst943data
            lst943Data = file943.createXML(strQtr, strYear, strTransmitterID, lstEmpList, pr, ref scheduleADataList);

            // create company path
            strCompPath = strDataPath + strTransmitterID + "\\fire_941";

            StringUtilities su = new StringUtilities();

            // Stored before the loop because ComposeReturnHeader reads preaparer rather than
            // taking it as an argument.
            preaparer = pr;

            // go through each document
            List<string> files = new List<string>();
            List<string> invalidfiles = new List<string>();
            List<string> valid = new List<string>();

            // One random string per call, appended to every .ESF name and to the zip name, so all
            // files of one call share the same suffix.
            string cript = su.RandomPassword();

            // Order inside the loop matters: data943 and strFileName are assigned first because
            // validate943Company and createNewXML read them from the fields.
            lst943Data.ForEach(data => { 
                fileCounter++;

                data943 = data;

                // Hyphens are stripped from the EIN. For example, folder "D:\\Data\\T1\\fire_941",
                // customer "C7", EIN "12-3456789" and suffix "ab12" give
                // "D:\\Data\\T1\\fire_941\\C7_123456789_ab12.ESF". Two records with the same EIN
                // map to the same path within one call.
                strFileName = strCompPath + "\\" + strCustomerId + "_" + data943.strBusinessEIN.Replace("-", "") + "_" + cript + ".ESF";

                // Errors go into the shared err list, which accumulates across all records of the
                // call.
                if (validate943Company(data.strCompanyId, ref err))
                {
                    valid.Add(data.strCompanyId + ": " + data.strBusinessName1);
                    files.Add(strFileName);
                    createNewXML();
                    valid_count++;
                }
                else
                {
                    // No XML is written for an invalid record; its path is kept so that any file
                    // already at that path is removed after the loop.
                    invalidfiles.Add(strFileName);
                    // The message box is modal, so the loop pauses at each invalid record until
                    // the user dismisses it.
                    MessageBox.Show("\n\nThe Tax Id -- " + data.strCompanyId.ToString() + " is invalid.", "Contoso e-Filing Tester - Wisconsin 941", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                    invalid_count++;
                }
            });


            // The zip is produced only when at least one file was written; otherwise strFile keeps
            // the value the caller passed in.
            if (valid_count>0)
            {
                // create a random file name
                Random r = new Random();

                // With the example values above, the zip becomes
                // "D:\\Data\\T1\\fire_941\\C7_ab12.zip".
                strZipFileName = strCompPath + "\\" + strCustomerId + "_" + cript + ".zip";

                // compress all into one file
                fu.AddFileList(files, strZipFileName);
                // The caller receives the zip path through the ref parameter; the individual .ESF
                // files are deleted right after being added to it.
                strFile = strZipFileName;

                // delete individual files
                fu.deleteFiles(files);

                MessageBox.Show("XML Files created!");
            }

            if (invalid_count > 0)
            {
                // delete invalid files
                fu.deleteFiles(invalidfiles);
            }

            // Replaces the caller's list rather than appending to it.
            validComp = valid;
            // return err message
            return err;
        }

        /// <summary>
        /// Reads the data folder and the customer id once, so every file name built by this
        /// instance uses those values.
        /// </summary>
        public XML943()
        {
            xm = new XMLutil();

            WinRegistry wr = new WinRegistry();
            PublicVariables pv = new PublicVariables();

            fileCounter = 0;
            strDataPath = pv.GetDataPath();
            // Filled by reference from the registry reader; it starts every .ESF and zip name.
            wr.readCustomerId(ref strCustomerId);
        }

        /// <summary>
        /// Writes one complete return for data943 to strFileName, nested as Return &gt;
        /// ReturnHeader, then Return &gt; ReturnData &gt; IRS943, optionally followed by
        /// Form943ScheduleA inside ReturnData. Returns true once the writer is closed.
        /// </summary>
        public override bool createNewXML()
        {
            // UTF8Encoding(false) means the file is written without a byte order mark.
            XmlTextWriter xmlWriter = new XmlTextWriter(strFileName, new UTF8Encoding(false));

            // The XML declaration is written by hand as a processing instruction at the very start
            // of the file.
            xmlWriter.WriteProcessingInstruction("xml", "version=\"1.0\" encoding=\"UTF-8\"");
            //xml type
            xmlWriter.WriteStartElement("irs_943_efile_data:Return");
            xmlWriter.WriteAttributeString("xmlns", "");
            xmlWriter.WriteAttributeString("xmlns:irs_943_efile_data", "http://www.irs.gov/efile");
            xmlWriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance");
            xmlWriter.WriteAttributeString("xsi:schemaLocation", "http://www.irs.gov/efile aci_transmittal_processor_msg_sch.xsd");
            xmlWriter.WriteAttributeString("returnVersion", "2024v1.1");

            // ReturnHeader
            xmlWriter.WriteStartElement("ReturnHeader");
            // ReturnHeader must be freshly opened here, because ComposeReturnHeader begins by
            // writing an attribute, and an attribute can only follow a start element before any
            // child is written.
            ComposeReturnHeader(ref xmlWriter);
            xmlWriter.WriteEndElement(); // ReturnHeader

            xmlWriter.WriteStartElement("ReturnData");
            // documentCount must be written before ComposeReturnData adds child elements to
            // ReturnData.
            xmlWriter.WriteAttributeString("documentCount", data943.strDocumentCount);
            ComposeReturnData(ref xmlWriter);

            // Uses the same test as the depositor branch in ComposeReturnData. Monthly filers get
            // MonthlyTaxLiability inside IRS943, while semiweekly filers get Schedule A here as a
            // sibling of IRS943.
            if(data943.SemiweeklyScheduleDepositorInd == "1")
                ComposeScheduleA(ref xmlWriter);

            // ReturnData
            xmlWriter.WriteEndElement(); 
            // Return
            xmlWriter.WriteEndElement();

            xmlWriter.Close();

            return true;
        }


        private void ComposeReturnHeader(ref XmlTextWriter xmlWriter)
        {
            // An attribute of the still-empty ReturnHeader element, so this must stay the first
            // write in this method.
            xmlWriter.WriteAttributeString("binaryAttachmentCnt", "0"); //2025v2.0

            xmlWriter.WriteElementString("SoftwareId", "SOFTWARE_ID_PLACEHOLDER");

            xmlWriter.WriteElementString("ElectronicPostmarkDt", data943.strElectronicPostmark);
            xmlWriter.WriteElementString("JurisdictionStateCd", "WI");

            //2023v6.3
            xmlWriter.WriteElementString("SignatureOptionCd", "2");

            //2024v2.0 Check for OverPaid and BalanceDue
            decimal TotalTaxLiab = string.IsNullOrEmpty(data943.BalanceDueAmt) ? 0 : Convert.ToDecimal(data943.BalanceDueAmt);
            // An empty or null amount counts as zero; any other text that is not a number makes
            // Convert.ToDecimal throw.
            decimal overPaidAmt = string.IsNullOrEmpty(data943.OverpaidAmt) ? 0 : Convert.ToDecimal(data943.OverpaidAmt);

            // ApplyPaymentInformation is written when both amounts are zero, when a balance is
            // due, or when there is an overpayment applied to the next return. For example,
            // balance 100 writes it, while overpaid 50 with the apply flag "0" and no balance
            // skips it.
            if ((overPaidAmt == 0 && TotalTaxLiab == 0) || TotalTaxLiab > 0 || (overPaidAmt > 0 && data943.ApplyOverpaymentNextReturnInd == "1"))
            {
                    xmlWriter.WriteStartElement("ApplyPaymentInformation");
                        xmlWriter.WriteStartElement("ApplyPayment");
                            xmlWriter.WriteElementString("ApplyPaymentIn", "1");
                            xmlWriter.WriteStartElement("ApplyPaymentDt");
                                // The date inside ApplyPaymentDt is fixed to day 01, month 01 for
                                // every record.
                                xmlWriter.WriteElementString("Day", "01");
                                xmlWriter.WriteElementString("Month", "01");
                            xmlWriter.WriteEndElement();
                        xmlWriter.WriteEndElement();

                    xmlWriter.WriteEndElement();
            }

            // <RefundInformation>   2023v6.2
            if (overPaidAmt > 0 && data943.RefundOverpaymentInd == "1")
            {
            // Written only for an overpayment with the refund flag "1".
            xmlWriter.WriteStartElement("RefundInformation");
                // Bank is added only when both the routing and the account number are non-empty; a
                // null value would throw on Length.
                if ((data943.RoutingTransitNum.Length > 0) && (data943.DepositorAccountNum.Length > 0))
                {
                    // Bank -- 2021
                    xmlWriter.WriteStartElement("Bank");
                    xmlWriter.WriteElementString("BankRoutingNum", data943.RoutingTransitNum);
                    xmlWriter.WriteElementString("DepositorAccountNum", data943.DepositorAccountNum);
                    // The requested payment date reuses the electronic postmark value.
                    xmlWriter.WriteElementString("RequestedPaymentDt", data943.strElectronicPostmark);

                    xmlWriter.WriteEndElement();

                }

                // send a check
                xmlWriter.WriteStartElement("Check");
                // Check is written inside RefundInformation in every case, including when Bank was
                // written above.
                xmlWriter.WriteElementString("SendCheckInd", "1");

                xmlWriter.WriteStartElement("Destination");

                // With both bank numbers present, Destination gets Dest "3", Type "2" and the two
                // numbers; otherwise it holds only Dest "1".
                if ((data943.RoutingTransitNum.Length > 0) && (data943.DepositorAccountNum.Length > 0))
                {
                    xmlWriter.WriteElementString("Dest", "3");
                    xmlWriter.WriteElementString("Type", "2");

                    xmlWriter.WriteElementString("RoutingTransitNum", data943.RoutingTransitNum);
                    xmlWriter.WriteElementString("AccountHolderNum", data943.DepositorAccountNum);
                }
                else
                {
                    xmlWriter.WriteElementString("Dest", "1");
                }

                // These three calls close Destination, Check and RefundInformation, in that order.
                xmlWriter.WriteEndElement();

                xmlWriter.WriteEndElement();

                xmlWriter.WriteEndElement();
            }

            // 2023v5.2
            xmlWriter.WriteStartElement("RSCPartner");

            // if new backup files exist
            xmlWriter.WriteStartElement("BackupInfo");
            xmlWriter.WriteElementString("2020IPAddress", data943._2020IpAddress);

            // end back up info
            xmlWriter.WriteEndElement();

            // Both timestamps use local time without an offset. They read the clock separately, so
            // they can differ if a second boundary passes between the two calls.
            xmlWriter.WriteElementString("ReturnTs", DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss"));
            xmlWriter.WriteElementString("ReturnTimeTxt", DateTime.Now.ToString("HH:mm:ss"));

            // time zone of this computer
            TimeZone timeZone = TimeZone.CurrentTimeZone;
            // StandardName is the machine's local standard zone name. Six names are matched
            // exactly, and any other name falls through to "ES".
            string strTimeZone = timeZone.StandardName.ToString();

            if (strTimeZone == "Eastern Standard Time")
            {
                xmlWriter.WriteElementString("TimezoneCd", "ES");
            }
            else if (strTimeZone == "Central Standard Time")
            {
                xmlWriter.WriteElementString("TimezoneCd", "CS");
            }
            else if (strTimeZone == "Mountain Standard Time")
            {
                xmlWriter.WriteElementString("TimezoneCd", "MS");
            }
            else if (strTimeZone == "Pacific Standard Time")
            {
                xmlWriter.WriteElementString("TimezoneCd", "PS");
            }
            else if (strTimeZone == "Alaskan Standard Time")
            {
                xmlWriter.WriteElementString("TimezoneCd", "AS");
            }
            else if (strTimeZone == "Hawaiian Standard Time")
            {
                xmlWriter.WriteElementString("TimezoneCd", "HS");
            }
            else
            {
                xmlWriter.WriteElementString("TimezoneCd", "ES");
            }

            // ExtensionAttachmentCreatedInd -- 2025v2.0
            xmlWriter.WriteElementString("ExtensionAttachmentId", (fileCounter + 1).ToString());
            xmlWriter.WriteElementString("ExtensionAttachmentCreatedInd", "1");

            security se = new security();

            // When GetSha256DeviceId returns an empty string, DeviceId and SerialNum get the fixed
            // values in the else branch instead.
            string strLicense = se.GetSha256DeviceId();
            if (strLicense != "")
            {
                xmlWriter.WriteElementString("DeviceId", strLicense);
                xmlWriter.WriteElementString("SerialNum", strLicense);
            }
            else
            {
                xmlWriter.WriteElementString("DeviceId", "DEVICE_ID_PLACEHOLDER");
                xmlWriter.WriteElementString("SerialNum", "1234567890");
            }
            
            // Closes RSCPartner, which holds BackupInfo, the timestamps, the zone code, the
            // attachment fields and the device fields.
            xmlWriter.WriteEndElement(); // end RSCPartner
            
            xmlWriter.WriteElementString("TaxYr", strTaxYear);
            // Filer
            xmlWriter.WriteStartElement("Filer");
            xmlWriter.WriteElementString("EIN", data943.strBusinessEIN);
            xmlWriter.WriteStartElement("BusinessName");
            xmlWriter.WriteElementString("BusinessNameLine1Txt", data943.strBusinessName1);
            xmlWriter.WriteEndElement();
            // The name control is upper-cased as written; a null value would throw here.
            xmlWriter.WriteElementString("BusinessNameControlTxt", data943.strBusinessNameControl.ToUpper());
            
            xmlWriter.WriteStartElement("USAddress");
            xmlWriter.WriteElementString("AddressLine1Txt", data943.strBusinessAddressLine1);
            xmlWriter.WriteElementString("CityNm", data943.strBusinessCity);
            xmlWriter.WriteElementString("StateAbbreviationCd", data943.strBusinessState);
            xmlWriter.WriteElementString("ZIPCd", data943.strBusinessZipCode);
            
            // USAddress
            xmlWriter.WriteEndElement();
            // Filer
            xmlWriter.WriteEndElement();
            
            xmlWriter.WriteStartElement("PreparerInformation");
            // The PTIN element is filled from the preparer's EFIN.
            xmlWriter.WriteElementString("PTIN", preaparer.EFIN);

                // The same non-empty signature test also chooses between the Signatures block and
                // the PIN block below.
                if (data943.strSignerSignature != "")
                {
                    xmlWriter.WriteElementString("SelfSelectedPINInd", "X");
                }
                else
                {
                    xmlWriter.WriteElementString("SelfSelectedPINInd", "3");
                }

            xmlWriter.WriteEndElement();

            if(data943.strSignerSignature != "")
            {
                xmlWriter.WriteStartElement("Signatures");
                xmlWriter.WriteElementString("SignatureName", data943.strSignerName);
                xmlWriter.WriteElementString("TelephoneNum", data943.strSignerPhone);
                xmlWriter.WriteElementString("SignatureTxt", data943.strSignerSignature);
                // IPPIN is the current 12-hour clock time in hhmmss form, so 2:05:09 PM gives
                // "020509".
                xmlWriter.WriteElementString("IPPIN", DateTime.Now.ToString("hhmmss"));
                xmlWriter.WriteElementString("PINEnteredByCd", "Taxpayer");

                xmlWriter.WriteEndElement();
            }
            else
            {
                xmlWriter.WriteStartElement("PIN");
                // Without a signature, the preparer's EPIN is written together with a fixed date
                // and a fixed signer name.
                xmlWriter.WriteElementString("IRSelfSelectedPIN", preaparer.EPIN);
                xmlWriter.WriteElementString("DateAuthorized", "2024-01-01");
                xmlWriter.WriteElementString("SignatureName", "Authorized Signer");
                
                xmlWriter.WriteEndElement();
            }

            // SubmissionType is the last child of ReturnHeader; createNewXML closes ReturnHeader
            // right after this method returns.
            xmlWriter.WriteElementString("SubmissionType", "TP");
        }


        /// <summary>
        /// Compose ReturnData
        /// </summary>
        private void ComposeReturnData(ref XmlTextWriter xmlWriter)
        {
            // Opens IRS943, which stays open until the end of this method. Amounts are copied as
            // the stored strings, without being recomputed or reformatted, so an empty string
            // yields an empty element.
            xmlWriter.WriteStartElement("IRS943");
            xmlWriter.WriteAttributeString("documentId", data943.IRS943strDocumentId);

            // Input flags of "1" are written as "X"; any other value omits the element.
            if(data943.PriorAddressInd == "1") xmlWriter.WriteElementString("PriorAddressInd", "X");    //2023v5.0

            if(data943.FutureFilingNotRequiredInd == "1") xmlWriter.WriteElementString("FutureFilingNotRequiredInd", "X");

            xmlWriter.WriteElementString("EmployeeCnt", data943.EmployeeCnt);
            xmlWriter.WriteElementString("SocialSecurityTaxCashWagesAmt", data943.SocialSecurityTaxCashWagesAmt);

            //Tax Due on Social Security Wages
            xmlWriter.WriteElementString("SocialSecurityTaxAmt", data943.SocialSecurityTaxAmt);

            //Medicare Tax Wages and Tips
            xmlWriter.WriteElementString("MedicareTaxCashWagesAmt", data943.MedicareTaxCashWagesAmt);

            //Tax Due on Medicare Wages and Tips
            xmlWriter.WriteElementString("MedicareTaxWithheldAmt", data943.MedicareTaxWithheldAmt);

            //Total Medicare Taxes
            xmlWriter.WriteElementString("TotMedcrTaxCashWagesAddnlWhAmt", data943.TotMedcrTaxCashWagesAddnlWhAmt);
            xmlWriter.WriteElementString("AddnlMedicareTaxWithholdingAmt", data943.AddnlMedicareTaxWithholdingAmt);

            xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", data943.FederalIncomeTaxWithheldAmt);

            // Total Taxes Before Adjustments
            xmlWriter.WriteElementString("TotalTaxBeforeAdjustmentAmt", data943.TotalTaxBeforeAdjustmentAmt);

            //Current Year's Adjustments
            xmlWriter.WriteElementString("CurrentYearAdjustmentAmt", data943.CurrentYearAdjustmentAmt);

            //Total Taxes After Adjustments
            xmlWriter.WriteElementString("TotalTaxAfterAdjustmentAmt", data943.TotalTaxAfterAdjustmentAmt);

            xmlWriter.WriteElementString("PayrollTaxCreditAmt", data943.PayrollTaxCreditAmt);

            //2024 Total Tax Amount
            xmlWriter.WriteElementString("TotalTaxAmt", data943.TotalTaxAmt);

            //Total of Deposits
            xmlWriter.WriteElementString("TotalTaxDepositAmt", data943.TotalTaxDepositAmt);

            // Check for Balance and Overpayment  //2023v6.5  2023v6.6 

            if (data943.BalanceDueAmt != "")
                xmlWriter.WriteElementString("BalanceDueAmt", data943.BalanceDueAmt);

            // BalanceDueAmt and OverpaidAmt are each tested separately, so a record can carry
            // both, either or neither.
            if (data943.OverpaidAmt != "")
            {
                // The two optional indicators inside Overpayment are written with their stored
                // value "1" and are omitted otherwise.
                xmlWriter.WriteStartElement("Overpayment");    //2023v6.6
                xmlWriter.WriteElementString("OverpaidAmt", data943.OverpaidAmt);

                //2023v6.6
                if (data943.RefundOverpaymentInd == "1") 
                    xmlWriter.WriteElementString("RefundOverpaymentInd", data943.RefundOverpaymentInd);

                //2024
                if (data943.ApplyOverpaymentNextReturnInd == "1") 
                    xmlWriter.WriteElementString("ApplyOverpaymentNextReturnInd", data943.ApplyOverpaymentNextReturnInd);

                xmlWriter.WriteEndElement();
            }


            //2024 EFTPSDepositCrossReference
            if(!string.IsNullOrEmpty(data943.RoutingTransitNum))
            {
                // Written when a routing number is present. Type is added only when the checking
                // or savings flag is "1", with checking taking precedence, and the account number
                // is written even if it is empty.
                xmlWriter.WriteStartElement("EFTPSDepositCrossReference");
                xmlWriter.WriteElementString("RoutingTransitNum", data943.RoutingTransitNum);

                if (data943.CheckingAccountInd == "1")
                    xmlWriter.WriteElementString("Type", "Checking Account");
                else if (data943.SavingsAccountInd == "1")
                    xmlWriter.WriteElementString("Type", "Savings Account");

                xmlWriter.WriteElementString("DepositorAccountNum", data943.DepositorAccountNum);
                xmlWriter.WriteEndElement();
            }

            // A semiweekly depositor gets only the indicator here, because its daily detail goes
            // into Schedule A. A monthly depositor gets a MonthlyTaxLiability entry for each
            // non-empty month from January to December, followed by the yearly total.
            if (data943.SemiweeklyScheduleDepositorInd == "1")
            {
                xmlWriter.WriteElementString("SemiweeklyScheduleDepositorInd", "X");   //2022x3.1
            }
            else
            {
                // For example, January "120.00", February "" and March "80.00" write entries for
                // M01 and M03 only.
                xmlWriter.WriteElementString("MonthlyScheduleDepositorInd", "1");
                if(data943.TaxLiabilityAmtJan != "")
                {
                    xmlWriter.WriteStartElement("MonthlyTaxLiability");
                    xmlWriter.WriteElementString("MonthCd", "M01");
                    xmlWriter.WriteElementString("TaxLiabilityAmt", data943.TaxLiabilityAmtJan);
                    xmlWriter.WriteEndElement();

                }
                if (data943.TaxLiabilityAmtFeb != "")
                {
                    xmlWriter.WriteStartElement("MonthlyTaxLiability");
                    xmlWriter.WriteElementString("MonthCd", "M02");
                    xmlWriter.WriteElementString("TaxLiabilityAmt", data943.TaxLiabilityAmtFeb);
                    xmlWriter.WriteEndElement();

                }
                if (data943.TaxLiabilityAmtMar != "")
                {
                    xmlWriter.WriteStartElement("MonthlyTaxLiability");
                    xmlWriter.WriteElementString("MonthCd", "M03");
                    xmlWriter.WriteElementString("TaxLiabilityAmt", data943.TaxLiabilityAmtMar);
                    xmlWriter.WriteEndElement();

                }
                if (data943.TaxLiabilityAmtApr != "")
                {
                    xmlWriter.WriteStartElement("MonthlyTaxLiability");
                    xmlWriter.WriteElementString("MonthCd", "M04");
                    xmlWriter.WriteElementString("TaxLiabilityAmt", data943.TaxLiabilityAmtApr);
                    xmlWriter.WriteEndElement();

                }
                if (data943.TaxLiabilityAmtMay != "")
                {
                    xmlWriter.WriteStartElement("MonthlyTaxLiability");
                    xmlWriter.WriteElementString("MonthCd", "M05");
                    xmlWriter.WriteElementString("TaxLiabilityAmt", data943.TaxLiabilityAmtMay);
                    xmlWriter.WriteEndElement();

                }
                if (data943.TaxLiabilityAmtJun != "")
                {
                    xmlWriter.WriteStartElement("MonthlyTaxLiability");
                    xmlWriter.WriteElementString("MonthCd", "M06");
                    xmlWriter.WriteElementString("TaxLiabilityAmt", data943.TaxLiabilityAmtJun);
                    xmlWriter.WriteEndElement();

                }
                if (data943.TaxLiabilityAmtJul != "")
                {
                    xmlWriter.WriteStartElement("MonthlyTaxLiability");
                    xmlWriter.WriteElementString("MonthCd", "M07");
                    xmlWriter.WriteElementString("TaxLiabilityAmt", data943.TaxLiabilityAmtJul);
                    xmlWriter.WriteEndElement();

                }
                if (data943.TaxLiabilityAmtAug != "")
                {
                    xmlWriter.WriteStartElement("MonthlyTaxLiability");
                    xmlWriter.WriteElementString("MonthCd", "M08");
                    xmlWriter.WriteElementString("TaxLiabilityAmt", data943.TaxLiabilityAmtAug);
                    xmlWriter.WriteEndElement();

                }
                if (data943.TaxLiabilityAmtSep != "")
                {
                    xmlWriter.WriteStartElement("MonthlyTaxLiability");
                    xmlWriter.WriteElementString("MonthCd", "M09");
                    xmlWriter.WriteElementString("TaxLiabilityAmt", data943.TaxLiabilityAmtSep);
                    xmlWriter.WriteEndElement();

                }
                if (data943.TaxLiabilityAmtOct != "")
                {
                    xmlWriter.WriteStartElement("MonthlyTaxLiability");
                    xmlWriter.WriteElementString("MonthCd", "M10");
                    xmlWriter.WriteElementString("TaxLiabilityAmt", data943.TaxLiabilityAmtOct);
                    xmlWriter.WriteEndElement();

                }
                if (data943.TaxLiabilityAmtNov != "")
                {
                    xmlWriter.WriteStartElement("MonthlyTaxLiability");
                    xmlWriter.WriteElementString("MonthCd", "M11");
                    xmlWriter.WriteElementString("TaxLiabilityAmt", data943.TaxLiabilityAmtNov);
                    xmlWriter.WriteEndElement();

                }
                if (data943.TaxLiabilityAmtDec != "")
                {
                    xmlWriter.WriteStartElement("MonthlyTaxLiability");
                    xmlWriter.WriteElementString("MonthCd", "M12");
                    xmlWriter.WriteElementString("TaxLiabilityAmt", data943.TaxLiabilityAmtDec);
                    xmlWriter.WriteEndElement();

                }


                // Then
                xmlWriter.WriteElementString("TotalTaxLiabilityForYearAmt", data943.TotalTaxLiabilityForYearAmt);
            }

            // Closes IRS943; ReturnData is closed by createNewXML after the optional Schedule A.
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Compose Schedule A
        /// </summary>
        private void ComposeScheduleA(ref XmlTextWriter xmlWriter)
        {
            // Opens one MonthlyTaxLiabilityGrp that holds every month as a flat run of siblings;
            // it is closed before the yearly total is written.
            xmlWriter.WriteStartElement("Form943ScheduleA");
            xmlWriter.WriteStartElement("MonthlyTaxLiabilityGrp");

            // Months are written in list order. Each month becomes MonthCd, then its daily group,
            // then its monthly total, as siblings inside MonthlyTaxLiabilityGrp.
            // The rows are the company's own, which the builder keeps on its return.
            foreach (_943ScheduleA _941A in data943.scheduleA ?? scheduleADataList)
            {
                // A month code outside "01" to "12" writes no MonthCd and no monthly total, but
                // its daily group is still written.
                DisplayMonthCd(ref xmlWriter, _941A.MonthCd);

                xmlWriter.WriteStartElement("DailyTaxLiabilityGrp");

                // Each key/value pair becomes a DateGrp holding the key, followed by a
                // TaxLiabilityAmt holding the value's ToString text, in the collection's
                // enumeration order.
                foreach (var taxLiabs in _941A.TaxLiabilityAmt)
                {
                    xmlWriter.WriteElementString("DateGrp", taxLiabs.Key);
                    xmlWriter.WriteElementString("TaxLiabilityAmt", taxLiabs.Value.ToString());

                }

                xmlWriter.WriteEndElement();

                // The monthly total comes from the record's stored month field, not from a sum of
                // the daily values written above.
                DisplayTotalMonthlyTAx(ref xmlWriter, _941A.MonthCd);

            }

            xmlWriter.WriteEndElement(); // monthly

            // The yearly total is the record's stored value, written after the monthly group
            // closes and inside Form943ScheduleA.
            xmlWriter.WriteElementString("TotalTaxLiabilityForYearAmt", data943.TotalTaxLiabilityForYearAmt);
            xmlWriter.WriteEndElement();

        }

        //2020v3.0
        private void DisplayMonthCd(ref XmlTextWriter xmlWriter, string monthCd)
        {
            // Matches only exact two-digit strings, so "07" writes "M07" while "7" writes nothing.
            switch (monthCd)
            {
                case "01":
                    xmlWriter.WriteElementString("MonthCd", "M01");
                    break;
                case "02":
                    xmlWriter.WriteElementString("MonthCd", "M02");
                    break;
                case "03":
                    xmlWriter.WriteElementString("MonthCd", "M03");
                    break;
                case "04":
                    xmlWriter.WriteElementString("MonthCd", "M04");
                    break;
                case "05":
                    xmlWriter.WriteElementString("MonthCd", "M05");
                    break;
                case "06":
                    xmlWriter.WriteElementString("MonthCd", "M06");
                    break;
                case "07":
                    xmlWriter.WriteElementString("MonthCd", "M07");
                    break;
                case "08":
                    xmlWriter.WriteElementString("MonthCd", "M08");
                    break;
                case "09":
                    xmlWriter.WriteElementString("MonthCd", "M09");
                    break;
                case "10":
                    xmlWriter.WriteElementString("MonthCd", "M10");
                    break;
                case "11":
                    xmlWriter.WriteElementString("MonthCd", "M11");
                    break;
                case "12":
                    xmlWriter.WriteElementString("MonthCd", "M12");
                    break;
                default:
                    break;
            }
        }

        private void DisplayTotalMonthlyTAx(ref XmlTextWriter xmlWriter, string monthCd)
        {
            // Selects the data943 month field that matches the code, for example "03" writes
            // TaxLiabilityAmtMar; an unmatched code writes nothing.
            switch (monthCd)
            {
                case "01":
                    xmlWriter.WriteElementString("TotalMonthlyTaxAmt", data943.TaxLiabilityAmtJan);
                    break;
                case "02":
                    xmlWriter.WriteElementString("TotalMonthlyTaxAmt", data943.TaxLiabilityAmtFeb);
                    break;
                case "03":
                    xmlWriter.WriteElementString("TotalMonthlyTaxAmt", data943.TaxLiabilityAmtMar);
                    break;
                case "04":
                    xmlWriter.WriteElementString("TotalMonthlyTaxAmt", data943.TaxLiabilityAmtApr);
                    break;
                case "05":
                    xmlWriter.WriteElementString("TotalMonthlyTaxAmt", data943.TaxLiabilityAmtMay);
                    break;
                case "06":
                    xmlWriter.WriteElementString("TotalMonthlyTaxAmt", data943.TaxLiabilityAmtJun);
                    break;
                case "07":
                    xmlWriter.WriteElementString("TotalMonthlyTaxAmt", data943.TaxLiabilityAmtJul);
                    break;
                case "08":
                    xmlWriter.WriteElementString("TotalMonthlyTaxAmt", data943.TaxLiabilityAmtAug);
                    break;
                case "09":
                    xmlWriter.WriteElementString("TotalMonthlyTaxAmt", data943.TaxLiabilityAmtSep);
                    break;
                case "10":
                    xmlWriter.WriteElementString("TotalMonthlyTaxAmt", data943.TaxLiabilityAmtOct);
                    break;
                case "11":
                    xmlWriter.WriteElementString("TotalMonthlyTaxAmt", data943.TaxLiabilityAmtNov);
                    break;
                case "12":
                    xmlWriter.WriteElementString("TotalMonthlyTaxAmt", data943.TaxLiabilityAmtDec);
                    break;
                default:
                    break;
            }
        }

        #endregion
    }
}
