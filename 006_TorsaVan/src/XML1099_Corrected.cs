/*
 * Builds one corrected 1099 or 1098 information return as an XML submission for IRS electronic
 * filing, zips it, and reports the zip path, a list of summary text lines and a list of errors.
 * composeXML copies the transmitter, correction grid and record key into fields, generates a
 * transmission ID and calls createXML. createXML writes the manifest, then a submission header;
 * the header's issuer data and loaded form record stay in fields for the detail step that follows.
 * The form type string from the correction grid picks one totals writer and one detail writer out
 * of sixteen pairs. Form-specific processors turn the loaded record into string fields and receive
 * the shared error list by reference. Every recipient record passes through the common
 * general-details writer, and the lists and the file counter live on the instance, so they keep
 * growing across calls on one object.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Windows.Forms;
using System.Xml;

using System.IO;

namespace TorsaVan
{
    /// <summary>
    /// Holds every input and intermediate result of a run in instance fields, so composeXML has to
    /// be the entry point: it fills the fields that createXML and all compose methods read, while
    /// the constructor supplies only collaborators and empty lists.
    /// </summary>
    class XML1099_Corrected
    {
        #region Global Variables

        #region String Variables
        /// <summary>
        /// Name of the plain XML file, set by createXML. No folder is prefixed, so the name is
        /// relative to the process's current directory. composeXML uses the value createXML returns
        /// rather than reading this field.
        /// </summary>
        private string strFileName;
        /// <summary>
        /// Full path of the zip built in composeXML; the same string is handed back to the caller
        /// through fileDir.
        /// </summary>
        private string strZipFileName;
        /// <summary>
        /// Folder returned by PublicVariables.GetDataPath. The zip path is built by plain
        /// concatenation, so no separator is added between this value and the company ID that
        /// follows it.
        /// </summary>
        private string strDataPath;
        /// <summary>
        /// Copy of strDataPath that serves as the prefix of the zip path.
        /// </summary>
        private string strCompPath;
        private string strReturnData;
        /// <summary>
        /// Filled through a ref argument by WinRegistry.readCustomerId, after the XML is written,
        /// and used only as the middle part of the zip name.
        /// </summary>
        private string strCustomerId;
        /// <summary>
        /// Payer identifier taken from the correction grid. It is passed first to the issuer
        /// processor and to each form processor, and it is printed as the payer TIN in the summary
        /// when the issuer has a business name.
        /// </summary>
        private string strCompanyID;
        /// <summary>
        /// TCC copied from the transmitter; the transmission ID is generated from it.
        /// </summary>
        private string strTcc;
        #endregion

        #region Objects
        /// <summary>
        /// Preparer passed to composeXML. The manifest's contact fields are read from pr, not from
        /// this field.
        /// </summary>
        private PreparerInfo m_preaparer;
        /// <summary>
        /// Issuer data, replaced by ComposeIssuerDetails while the submission header is written.
        /// ComposeSubmission1Grp reads it afterwards for the payer summary line and the companyID
        /// handed to the detail writer. Before the header runs, it holds the empty instance created
        /// in the constructor.
        /// </summary>
        private IssuerData m_issuerData;
        /// <summary>
        /// Transmitter supplied to composeXML. Its TIN, TCC, person, business name and address fill
        /// the manifest's Transmitter element, and its companyID starts the zip name.
        /// </summary>
        private TransmitterInfo m_transmitter;
        /// <summary>
        /// Used to normalize the recipient ZIP code and to split a previous recipient's full name
        /// into first, middle and last parts.
        /// </summary>
        private FormValidator validator;
        /// <summary>
        /// Tax year passed to composeXML. It is written as TaxYr in the manifest, in the submission
        /// header and in each record, and it is used as the year when the corrected record is
        /// loaded.
        /// </summary>
        public string strTaxYear;
        /// <summary>
        /// Produces the transmission ID from the TCC; its result is turned into text once per
        /// composeXML call.
        /// </summary>
        private TransmissionIdGenerator transmissionID;
        /// <summary>
        /// Transmission ID text, written as UniqueTransmissionId. Its first 13 characters, with
        /// 'TR' removed, also form part of the XML file name.
        /// </summary>
        private string m_transmissionID;
        /// <summary>
        /// Record key passed to composeXML, holding at least three '|'-separated parts, read as
        /// recipient TIN, payee account number and previously submitted recipient TIN. The whole
        /// string, separators included, is written as RecipientAccountNumberTxt.
        /// </summary>
        private string m_uniqueRecordID;
        /// <summary>
        /// Correction entry passed to composeXML. Its type1099 string picks the totals and detail
        /// writers. It also carries the payer ID, the vendor ID, the correction flags and the
        /// previous recipient's TIN and name.
        /// </summary>
        private CorrectedEntryGrid m_correctedGrid;
        #endregion

        /// <summary>
        /// Form record loaded by ProcessCorrectedEntry while the header is written. The same object
        /// is then handed to the detail writer, so the totals and the detail describe one record.
        /// It stays null until the header has run.
        /// </summary>
        Main1099 temp;
        /// <summary>
        /// Source of the preparer whose name, email and phone fill the manifest's contact fields.
        /// </summary>
        XMLutil util;
        /// <summary>
        /// Preparer used for the contact fields; replaced at the start of composeXML by the result
        /// of util.getPreparer().
        /// </summary>
        PreparerInfo pr;
        /// <summary>
        /// Converts a loaded record into the recipient name, TIN and address fields shared by all
        /// form types.
        /// </summary>
        GenericFormProcessor generic;
        /// <summary>
        /// Loads the issuer for strCompanyID when the header's FilerGrp is written.
        /// </summary>
        Issuer1099Processor issuer;
        /// <summary>
        /// Loads the corrected record by payer, tax year, vendor ID and form type.
        /// </summary>
        DataUtilities dU;
        /// <summary>
        /// Text lines describing the transmission for display, handed back to the caller by
        /// reference through validComp. The list is created once in the constructor and never
        /// cleared, so a second run on the same instance appends to the first run's lines.
        /// </summary>
        List<String> m_validComp;
        /// <summary>
        /// Error list passed by reference into every processor call; composeXML returns this same
        /// list object. Like m_validComp, it is created once per instance and never cleared.
        /// </summary>
        List<ErrorUtilities> m_err;
        /// <summary>
        /// Copied from the correction grid and passed unchanged to every totals and detail
        /// processor call.
        /// </summary>
        bool incorrectFormFiled;
        /// <summary>
        /// Second correction flag from the grid; it travels with incorrectFormFiled into every form
        /// processor call.
        /// </summary>
        bool incorrectFrmtoRcpnt;
        /// <summary>
        /// When true, the previous-recipient group repeats the current recipient's TIN and name.
        /// When false, it uses the previous TIN and name stored in the correction grid.
        /// </summary>
        bool sameRecipientInfo;
        /// <summary>
        /// Counts detail records written; each matched form type adds one. createXML appends the
        /// count as the last summary line. It is set to zero only in the constructor.
        /// </summary>
        int totalFileSent;


        /// <summary>
        /// Form-specific processors, one per supported type, each created once in the constructor.
        /// Every totals and detail writer calls exactly one of them, passing the payer ID, the
        /// loaded record, both correction flags and the shared error list.
        /// </summary>
        Form1099AProcessor _1099a;
        Form1099BProcessor _1099b;
        _1099C _1099c;
        Dividend1099Processor _1099div;
        Interest1099Processor _1099int;
        Form1099KProcessor _1099k;
        Form1099Misc _1099misc;
        _1099NEC _1099nec;
        Oid1099Processor _1099oid;
        Form1099QProcessor _1099q;
        Form1099RProcessor _1099r;
        _1099S _1099s;
        Form1099SAProcessor _1099sa;
        Form1098Processor _1098;
        Form1098EProcessor _1098e;
        Form1098TProcessor _1098t;
        #endregion
        /// <summary>
        /// Runs one corrected-return transmission end to end. It copies the inputs and grid flags
        /// into fields, generates the transmission ID and writes the XML through createXML. It then
        /// zips the file under the data folder and deletes the unzipped copy. Results leave in
        /// three ways: the zip path through fileDir, the summary lines through validComp and the
        /// error list as the return value. Both lists are the instance's own objects, not copies.
        /// </summary>
        public List<ErrorUtilities> composeXML(
               string taxYr,
               TransmitterInfo _1099Transmitter,
               string uniqueRecordID,
               CorrectedEntryGrid correctedGrid,
               ref string fileDir,
               PreparerInfo preparer,
               ref List<String> validComp)
        {
            // Fetched before anything is written, because ComposeTransmissionManifest reads the
            // contact name, email and phone from pr.
            pr = util.getPreparer();

            // Used after the XML is written, first to zip the file and then to delete it.
            FileUtilities fu = new FileUtilities();

            // Placeholder list that is replaced by m_err once the XML has been composed, so the
            // caller receives the list the processors wrote into.
            List<ErrorUtilities> errReturn = new List<ErrorUtilities>();

            //Customer ID
            WinRegistry win = new WinRegistry();
            // Supplies the data folder used for the zip path.
            PublicVariables pv = new PublicVariables();
            // Supplies the random text inserted into the zip name.
            StringUtilities strUtil = new StringUtilities();
            
            // These assignments must come before createXML, because every compose method reads the
            // transmitter, record key and grid from fields rather than from parameters.
            m_transmitter = _1099Transmitter;
            m_preaparer = preparer;
            m_uniqueRecordID = uniqueRecordID;
            m_correctedGrid = correctedGrid;
            // The three flags are copied into fields once, so each form processor call and
            // ComposePrevSubmittedRecipient read the same values for the whole run.
            incorrectFormFiled = m_correctedGrid.incorrectFormFiled;
            incorrectFrmtoRcpnt = m_correctedGrid.incorrectFrmtoRcpnt;
            sameRecipientInfo = m_correctedGrid.sameRecipientInfo;


            strTaxYear = taxYr;
            // The payer ID for the run comes from the grid, not from the transmitter; the zip name
            // below uses the transmitter's companyID instead.
            strCompanyID = correctedGrid.companyId;
            strTcc = _1099Transmitter.TCC;

            // Generated before createXML, because both the file name and the UniqueTransmissionId
            // element use it.
            m_transmissionID = transmissionID.generate_transmissionID(strTcc).ToString();

            // Writes the whole XML file and returns its relative name. This local shadows the
            // strFileName field but holds the same value.
            string strFileName = createXML();
            // Taken after createXML, so the caller gets the list after every processor call of the
            // run has received it. The list is the field itself, not a copy.
            errReturn = m_err;
            // Replaces the caller's list reference with the instance's summary list, so whatever
            // list the caller passed in is dropped.
            validComp = m_validComp;

            // The customer ID is read only now, after the XML exists; it affects the zip name
            // alone.
            win.readCustomerId(ref strCustomerId);

            // The data folder and the zip folder are the same path.
            strDataPath = pv.GetDataPath();
            strCompPath = strDataPath;

            // The random text makes each zip name differ between runs for the same company and
            // customer.
            string rndPwd = strUtil.RandomPassword();

            // The zip path is plain concatenation: data path, transmitter companyID, '_', customer
            // ID, '_', random text, then '.001.zip'. For a data path ending in a separator,
            // company X, customer Y and random text Z, the result is that path followed by
            // X_Y_Z.001.zip. The next call zips the XML file into this path.
            strZipFileName = strCompPath + this.m_transmitter.companyID + @"_" + strCustomerId + @"_" + rndPwd + @".001.zip";
            //zip
            fu.AddFileList(strFileName, strZipFileName);


            // Returned to the caller through the ref parameter.
            fileDir = strZipFileName;

            // Deletion follows zipping, so only the zip remains; swapping the two calls would
            // leave no file to zip.
            fu.deleteFile(strFileName);

            // Errors recorded during this run, plus any left from earlier runs on the same
            // instance.
            return errReturn;
        }

        /// <summary>
        /// Writes the XML file and returns its name. composeXML's field setup must come first:
        /// m_correctedGrid, m_transmissionID, m_transmitter and pr are all read here or by the
        /// methods this one calls. The root Submission element is opened here, the manifest and the
        /// submission group are written inside it, and the root is left for Close to finish.
        /// </summary>
        public string createXML()
        {

            XmlDocument doc = new XmlDocument();
            XmlTextWriter textWriter;

            // Culture-dependent short date with its slashes removed. In a culture that uses
            // slashes only digits remain, while other separators stay in the name.
            string fileDate = DateTime.Now.ToShortDateString().Replace("/", "");
            // File name is the form type without '1099-', then '_', the first 13 characters of the
            // transmission ID with every 'TR' removed, the date digits and '.xml'. For type
            // '1099-MISC' the name starts 'MISC_'; for '1098-T' nothing is stripped, and it starts
            // '1098-T_'. A transmission ID shorter than 13 characters makes Substring throw
            // ArgumentOutOfRangeException.
            strFileName = m_correctedGrid.type1099.Replace("1099-","") + "_" + m_transmissionID.Substring(0, 13).Replace("TR", "") + fileDate + ".xml";
            
            // Encoding without a byte-order mark. The path is relative, so the file is created in
            // the process's current directory and replaces any file of that name there.
            textWriter = new XmlTextWriter(strFileName, new UTF8Encoding(false));

            // Indentation affects only whitespace, not which elements are written.
            textWriter.Formatting = Formatting.Indented;
            // The XML declaration is written by hand as a processing instruction rather than
            // through WriteStartDocument.
            textWriter.WriteProcessingInstruction("xml", "version=\"1.0\" encoding=\"utf-8\"");
            // Root element. No WriteEndElement in this class matches it, so textWriter.Close
            // closes it, since Close ends any elements still open.
            textWriter.WriteStartElement("Submission");
            // The default namespace is written as an ordinary attribute, so every element written
            // after it falls under that namespace in the output text.
            textWriter.WriteAttributeString("xmlns", "http://www.irs.gov/efile");
            textWriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance");
            textWriter.WriteAttributeString("xsi:schemaLocation", "http://www.irs.gov/efile IRS-EFL.xsd");
            // Opened here but closed at the end of ComposeTransmissionManifest; the two calls must
            // stay paired.
            textWriter.WriteStartElement("TransmissionManifest");

            // Order matters for the output. The manifest method closes TransmissionManifest, so
            // Submission1Grp is then written as its sibling under Submission.
            ComposeTransmissionManifest(ref textWriter);
            ComposeSubmission1Grp(ref textWriter);

            // Appended after all records. With one matched form type the last summary line reads
            // 'Total File Sent: 1', and with an unmatched type it reads 0, unless an earlier run
            // on this instance already raised the counter.
            m_validComp.Add("Total File Sent: " + totalFileSent);

            // Closes the open Submission root, flushes the writer and releases the file; this must
            // happen before composeXML zips the file.
            textWriter.Close();
            return strFileName;
        }

        #region Compose Methods

        #region Compose Transmission
        /// <summary>
        /// Fills the TransmissionManifest element opened by createXML and then closes it. The
        /// transmitter block comes from m_transmitter and the contact block from pr. The remaining
        /// codes are fixed literals, so changing one changes every transmission this class
        /// produces.
        /// </summary>
        private void ComposeTransmissionManifest(ref XmlTextWriter xmlWriter)
        {
            // Fixed header codes; TaxYr is the only value among them that varies by run.
            xmlWriter.WriteElementString("TransmissionFormatCd", "1099");
            // Same ID whose first 13 characters went into the file name.
            xmlWriter.WriteElementString("UniqueTransmissionId", m_transmissionID);
            xmlWriter.WriteElementString("TaxYr", strTaxYear);
            xmlWriter.WriteElementString("TransmissionTypeCd", "ORIGINAL");
            xmlWriter.WriteElementString("SenderCd", "TRANSMIT");
            xmlWriter.WriteElementString("TestCd", "P");

            // Transmitter block, written in this order: TIN, type code and TCC, then the person
            // name, the company name and address, and finally the contact details.
            xmlWriter.WriteStartElement("Transmitter");
            xmlWriter.WriteElementString("TIN", m_transmitter.TIN);
            xmlWriter.WriteElementString("TINSubmittedTypeCd", m_transmitter.TINSubmittedTypeCd);
            xmlWriter.WriteElementString("TCC", m_transmitter.TCC);
            xmlWriter.WriteElementString("CompanyCd", "ACE");
            xmlWriter.WriteElementString("PersonNm", m_transmitter.PersonNm);
            xmlWriter.WriteStartElement("CompanyInformationGrp");
            xmlWriter.WriteStartElement("BusinessName");
            xmlWriter.WriteElementString("BusinessNameLine1Txt", m_transmitter.BusinessName);
            xmlWriter.WriteEndElement(); /* BusinessName */
            xmlWriter.WriteStartElement("MailingAddressGrp");
            xmlWriter.WriteStartElement("USAddress");
            xmlWriter.WriteElementString("AddressLine1Txt", m_transmitter.AddressLine1Txt);
            // Only a null second line is skipped. An empty string still produces an empty
            // AddressLine2Txt element, because WriteElementString writes the element even when its
            // content is empty.
            if (m_transmitter.AddressLine2Txt != null)
            {
                xmlWriter.WriteElementString("AddressLine2Txt", m_transmitter.AddressLine2Txt);
            }
            xmlWriter.WriteElementString("CityNm", m_transmitter.CityNm);
            xmlWriter.WriteElementString("StateAbbreviationCd", m_transmitter.StateAbbreviationCd);
            xmlWriter.WriteElementString("ZIPCd", m_transmitter.ZIPCd);

            xmlWriter.WriteEndElement(); /* USAddress */
            xmlWriter.WriteEndElement(); /* MailingAddressGrp */
            xmlWriter.WriteEndElement(); /* CompanyInformationGrp */

            // ContactPerson holds only the name; email and phone are written after it closes, as
            // siblings inside Transmitter.
            xmlWriter.WriteStartElement("ContactPerson");
            xmlWriter.WriteElementString("ContactPersonNm", pr.PreparerContactName);
            
            xmlWriter.WriteEndElement(); /* Contact Person */
            xmlWriter.WriteElementString("ContactEmailAddressTxt", pr.PreparerEmail);
            xmlWriter.WriteElementString("ContactPhoneNum", pr.PreparerPhoneNumber);
            // Closes Transmitter; the codes that follow belong directly to TransmissionManifest.
            xmlWriter.WriteEndElement(); /* Transmitter */
            // These values are fixed literals not derived from any input, including the filing
            // season year and a prior transmission ID of '0'. The software ID and version are
            // repeated in the submission header.
            xmlWriter.WriteElementString("PreparerCd", "ORIG-DIRECT-PARENT");
            xmlWriter.WriteElementString("SoftwareId", "066212MU");
            xmlWriter.WriteElementString("SoftwareVersionNum", "21.01");

            xmlWriter.WriteElementString("TransmittalPriorTransmissionId", "0");
            xmlWriter.WriteElementString("FilingSeasonYr", "2021");
            xmlWriter.WriteElementString("AccountableUnitCd", "COMPLIANCE-SERVICES");
            xmlWriter.WriteElementString("VendorCd", "I");
            // Closes TransmissionManifest, which createXML opened before calling this method.
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes Submission1Grp. The header comes first, because it loads the issuer into
        /// m_issuerData and the corrected record into temp. The summary lines and the single detail
        /// record that follow rely on both. Reversing the header call and the block below would
        /// read the constructor's empty issuer and a null record.
        /// </summary>
        private void ComposeSubmission1Grp(ref XmlTextWriter xmlWriter)
        {
            
                // Opened here and closed at the end of this method, so the header and the detail
                // both land inside it.
                xmlWriter.WriteStartElement("Submission1Grp");
                    // Must run first: it writes Submission1Hdr and leaves m_issuerData and temp
                    // set for the code below. The braces that follow only group statements and
                    // open no element.
                    ComposeSubmission1Header(ref xmlWriter);
                {
                    // The summary starts with the current date in the culture's short format, this
                    // time with its separators kept.
                    m_validComp.Add("Transmission Date" + ": " + DateTime.Now.ToShortDateString() + " ");
                    m_validComp.Add("--------------------------");
                    // An issuer with a business name is shown by that name; one without falls back
                    // to first and last name.
                    if (!String.IsNullOrEmpty(m_issuerData.IssuerBusinessNameLine1Txt))
                    {
                        // This branch prints strCompanyID as the payer TIN; the other branch
                        // prints the issuer's companyID.
                        m_validComp.Add("Payer TIN:" + " " + strCompanyID + " " + "Payer Name:" + " " + m_issuerData.IssuerBusinessNameLine1Txt);
                    }
                    else
                    {
                        m_validComp.Add("Payer TIN:" + " " + this.m_issuerData.companyID + " " + "First Name:" + " " +
                            m_issuerData.IssuerPersonFirstNameTxt + " " + "Last Name:" + " " + m_issuerData.IssuerPersonLastNameTxt + " ");
                    }
                    // Record key split on '|': a key 'A|B|C' yields recipient TIN A, account
                    // number B and previous TIN C. Fewer than three parts makes data[1] or data[2]
                    // throw IndexOutOfRangeException, and parts beyond the third are ignored.
                    String[] data = m_uniqueRecordID.Split('|');

                    m_validComp.Add("Recipient TIN:" + " " + data[0]);
                    m_validComp.Add("Payee Account Number:" + " " + data[1]);
                    m_validComp.Add("Previously Submitted Recipient TIN:" + " " + data[2]);

                    
                    // Writes the detail for temp, the record loaded while the header was written.
                    ComposeIRSubmission1Detail(ref xmlWriter, this.temp, m_issuerData.companyID);
                }
                // Closes Submission1Grp, which was opened before the header.
                xmlWriter.WriteEndElement();
            
        }
        /// <summary>
        /// Loads the corrected record for the payer, using the run's tax year and the grid's vendor
        /// ID and form type. The result of getCorrectedEntry is returned as it is.
        /// </summary>
        private Main1099 ProcessCorrectedEntry(string companyID, CorrectedEntryGrid correctedGrid)
        {
            Main1099 _1099 = dU.getCorrectedEntry(companyID, strTaxYear, correctedGrid.idVendor, correctedGrid.type1099);

            return _1099;
        }


        /// <summary>
        /// Writes Submission1Hdr: format code and tax year, the issuer's FilerGrp, the form type
        /// and fixed IDs. It then loads the corrected record and writes the matching totals into
        /// SubmissionSummaryGrp. Loading happens here, before the detail, so temp is set by the
        /// time ComposeSubmission1Grp reaches the detail writer.
        /// </summary>
        private void ComposeSubmission1Header(ref XmlTextWriter xmlWriter)
        {
            xmlWriter.WriteStartElement("Submission1Hdr");
            xmlWriter.WriteElementString("IRSFormatCd", "1099");
            xmlWriter.WriteElementString("TaxYr", strTaxYear);

            //Issuer Details            
            ComposeIssuerDetails(ref xmlWriter);

            //Return Header
            string type1099 = m_correctedGrid.type1099.Replace("1099-", "");
            // Form type code with '1099-' stripped: '1099-NEC' becomes 'NEC', while '1098',
            // '1098-E' and '1098-T' are written unchanged.
            xmlWriter.WriteElementString("IRSFormTypeCd", type1099);
            // Fixed values; the software ID and version repeat the literals written in the
            // manifest.
            xmlWriter.WriteElementString("OriginalUniqueSubmissionId", "0");
            xmlWriter.WriteElementString("SoftwareId", "066212MU");
            xmlWriter.WriteElementString("SoftwareVersionNum", "21.01");

            // Stores the record in the temp field; the totals writer below and the detail writer
            // later both use it.
            temp = ProcessCorrectedEntry(m_correctedGrid.companyId, m_correctedGrid);

            // At most one branch below runs, and only when type1099 equals one of the strings
            // exactly; the comparison is case-sensitive. An unmatched value leaves
            // SubmissionSummaryGrp empty, and the later detail element is written empty too.
            xmlWriter.WriteStartElement("SubmissionSummaryGrp");
            //1099A Totals
            if (m_correctedGrid.type1099 == "1099-A")
                {
                    // Each totals writer receives the record loaded above. The branch strings here
                    // match those in ComposeIRSubmission1Detail, so the totals and the detail
                    // always come from the same form type.
                    Compose1099ATotalGrp(ref xmlWriter, temp);
                }

            //1099B Totals
            else if (m_correctedGrid.type1099 == "1099-B")
                {
                    Compose1099BTotalGrp(ref xmlWriter, temp);
                }

            //1099C Totals
            else if (m_correctedGrid.type1099 == "1099-C")
                {
                    Compose1099CTotalGrp(ref xmlWriter, temp);
                }

            //1099DIV Totals
            else if (m_correctedGrid.type1099 == "1099-DIV")
                {
                    Compose1099DIVTotalGrp(ref xmlWriter, temp);
                }

            //1099INT Totals
            else if (m_correctedGrid.type1099 == "1099-INT")
                {
                    Compose1099INTTotalGrp(ref xmlWriter, temp);
                }

            //1099K Totals
            else if (m_correctedGrid.type1099 == "1099-K")
                {
                    Compose1099KTotalGrp(ref xmlWriter, temp);
                }

            //1099MISC Totals
            else if (m_correctedGrid.type1099 == "1099-MISC")
                {
                    Compose1099MISCTotalGrp(ref xmlWriter, temp);
                }

            //1099NEC Totals
            else if (m_correctedGrid.type1099 == "1099-NEC")
                {
                    Compose1099NECTotalGrp(ref xmlWriter, temp);
                }

            //1099OID Totals
            else if (m_correctedGrid.type1099 == "1099-OID")
                {
                    Compose1099OIDTotalGrp(ref xmlWriter, temp);
                }

            //1099Q Totals
            else if (m_correctedGrid.type1099 == "1099-Q")
                {
                    Compose1099QTotalGrp(ref xmlWriter, temp);
                }

            //1099R Totals
            else if (m_correctedGrid.type1099 == "1099-R")
                {
                    Compose1099RTotalGrp(ref xmlWriter, temp);
                }

            //1099S Totals
            else if (m_correctedGrid.type1099 == "1099-S")
                {
                    Compose1099STotalGrp(ref xmlWriter, temp);
                }

            //1099SA Totals
            else if (m_correctedGrid.type1099 == "1099-SA")
                {
                    Compose1099SATotalGrp(ref xmlWriter, temp);
                }
                else if (m_correctedGrid.type1099 == "1098")
                {
                    // The 1098 family goes through the same dispatch; its writers emit elements
                    // named RefundableCredits1098… instead of IRS1099….
                    Compose1098TotalGrp(ref xmlWriter, temp);
                }
                else if (m_correctedGrid.type1099 == "1098-E")
                {
                    Compose1098ETotalGrp(ref xmlWriter, temp);
                }
                else if (m_correctedGrid.type1099 == "1098-T")
                {
                    Compose1098TTotalGrp(ref xmlWriter, temp);
                }
            // The first end closes SubmissionSummaryGrp and the second closes Submission1Hdr.
            xmlWriter.WriteEndElement();
            xmlWriter.WriteEndElement();
        }

       /// <summary>
       /// Writes Submission1Detail holding one record, chosen by the same type1099 strings as the
       /// header's totals. Each record written adds one to totalFileSent. With an unmatched type
       /// the element is written empty and the counter stays as it was.
       /// </summary>
       private void ComposeIRSubmission1Detail(ref XmlTextWriter xmlWriter, Main1099 current1099, string companyID)
        {
            
                // Opened before the type test, so it is present in the output even when no branch
                // matches.
                xmlWriter.WriteStartElement("Submission1Detail");
                if (m_correctedGrid.type1099 == "1099-A")
                    {
                        Compose1099ADetails(ref xmlWriter, current1099);
                // The counter rises only after the detail writer returns, so an exception inside
                // that writer leaves the count unchanged.
                totalFileSent++;
                }
                else if (m_correctedGrid.type1099 == "1099-B")
                {
                    Compose1099BDetails(ref xmlWriter, current1099);
                totalFileSent++;
                }
                else if (m_correctedGrid.type1099 == "1099-C")
                {
                    Compose1099CDetails(ref xmlWriter, current1099);
                totalFileSent++;
                }
                else if (m_correctedGrid.type1099 == "1099-DIV")
                {
                    Compose1099DivDetails(ref xmlWriter, current1099);
                totalFileSent++;
                }
                else if (m_correctedGrid.type1099 == "1099-INT")
                {
                    Compose1099INTDetails(ref xmlWriter, current1099);
                totalFileSent++;
                }
                else if (m_correctedGrid.type1099 == "1099-K")
                {
                    Compose1099KDetails(ref xmlWriter, current1099);
                totalFileSent++;
                }
                else if (m_correctedGrid.type1099 == "1099-MISC")
                {
                    Compose1099MISCDetails(ref xmlWriter, current1099);
                totalFileSent++;
                }
                else if (m_correctedGrid.type1099 == "1099-NEC")
                {
                    Compose1099NECDetails(ref xmlWriter, current1099);
                totalFileSent++;
                }
                else if (m_correctedGrid.type1099 == "1099-OID")
                {
                    Compose1099OIDDetails(ref xmlWriter, current1099);
                totalFileSent++;
                }
                else if (m_correctedGrid.type1099 == "1099-Q")
                {
                    Compose1099QDetails(ref xmlWriter, current1099);
                totalFileSent++;
                }
                else if (m_correctedGrid.type1099 == "1099-R")
                {
                    Compose1099RDetails(ref xmlWriter, current1099);
                totalFileSent++;
                }
                else if (m_correctedGrid.type1099 == "1099-S")
                {
                    Compose1099SDetails(ref xmlWriter, current1099);
                totalFileSent++;
                }
                else if (m_correctedGrid.type1099 == "1099-SA")
                {
                    Compose1099SADetails(ref xmlWriter, current1099);
                    totalFileSent++;
                }
                else if (m_correctedGrid.type1099 == "1098")
                {
                    Compose1098Details(ref xmlWriter, current1099);
                totalFileSent++;
                }
                else if (m_correctedGrid.type1099 == "1098-E")
                {
                    Compose1098EDetails(ref xmlWriter, current1099);
                totalFileSent++;
                }
                else if (m_correctedGrid.type1099 == "1098-T")
                {
                    Compose1098TDetails(ref xmlWriter, current1099);
                totalFileSent++;
                }
            // Closes Submission1Detail whether or not a branch matched.
            xmlWriter.WriteEndElement();
        }
        /// <summary>
        /// Loads the issuer for strCompanyID into m_issuerData and writes FilerGrp from it.
        /// ComposeSubmission1Grp reuses the stored issuer for the payer summary line, so this
        /// method must run before that code.
        /// </summary>
        private void ComposeIssuerDetails(ref XmlTextWriter xmlWriter)
        {
            // Loaded here rather than in composeXML, which ties the issuer lookup to header
            // writing.
            m_issuerData = issuer.Process1099Issuer(strCompanyID);
            //Issuer
            xmlWriter.WriteStartElement("FilerGrp");
            // The foreign-entity indicator is fixed at '0', and only a USAddress is ever written
            // for the issuer.
            xmlWriter.WriteElementString("ForeignEntityInd", "0");
            // Payer TIN comes from the loaded issuer, not from strCompanyID.
            xmlWriter.WriteElementString("PayerTIN", m_issuerData.IssuerTIN);
            xmlWriter.WriteElementString("PayerTINSubmittedTypeCd", m_issuerData.IssuerTINSubmittedTypeCd);


            // The name form follows the type code: INDIVIDUAL writes a person name, ORGANIZATION
            // writes a business name, and any other code writes neither.
            if (m_issuerData.IssuerTINSubmittedTypeCd == "INDIVIDUAL")
            {
                xmlWriter.WriteStartElement("PersonNm");
                xmlWriter.WriteElementString("PersonFirstNm", m_issuerData.IssuerPersonFirstNameTxt);
                xmlWriter.WriteElementString("PersonLastNm", m_issuerData.IssuerPersonLastNameTxt);
                xmlWriter.WriteEndElement();
            }
            else if (m_issuerData.IssuerTINSubmittedTypeCd == "ORGANIZATION")
            {
                xmlWriter.WriteStartElement("BusinessName");
                xmlWriter.WriteElementString("BusinessNameLine1Txt", m_issuerData.IssuerBusinessNameLine1Txt);
                xmlWriter.WriteEndElement();
            }

            xmlWriter.WriteStartElement("MailingAddressGrp");
            xmlWriter.WriteStartElement("USAddress");
            xmlWriter.WriteElementString("AddressLine1Txt", m_issuerData.IssuerAddressLine1Txt);

            // A null second line is skipped; an empty string writes an empty element.
            if (m_issuerData.IssuerAddressLine2Txt != null)
            {
                xmlWriter.WriteElementString("AddressLine2Txt", m_issuerData.IssuerAddressLine2Txt);
            }
            xmlWriter.WriteElementString("CityNm", m_issuerData.IssuerCityNm);
            xmlWriter.WriteElementString("StateAbbreviationCd", m_issuerData.IssuerStateAbbreviationCd);
            xmlWriter.WriteElementString("ZIPCd", m_issuerData.IssuerZIPCd);
            
            
            // The first end closes USAddress and the next closes MailingAddressGrp, which leaves
            // the phone inside FilerGrp.
            xmlWriter.WriteEndElement();

            xmlWriter.WriteEndElement();//End MailingAddressGrp

            xmlWriter.WriteElementString("ContactPhoneNum", m_issuerData.IssuerPhoneNum);

            // Closes FilerGrp; the header's form type code follows it.
            xmlWriter.WriteEndElement();//End FilerGrp
        }

        /// <summary>
        /// Writes PrevSubmittedRecipientGrp, which identifies the earlier filing this record
        /// corrects. With sameRecipientInfo set, the previous TIN and name are the current
        /// recipient's. Otherwise they come from the grid's previous TIN, its sole-proprietor flag
        /// and its stored names.
        /// </summary>
        private void ComposePrevSubmittedRecipient(ref XmlTextWriter xmlWriter, GenericFormData genData)
        {

            xmlWriter.WriteStartElement("PrevSubmittedRecipientGrp");
            // TIN holds the fixed text 'PAYEE', not a number.
            xmlWriter.WriteElementString("TIN", "PAYEE");
            // The full record key, '|' separators included, is used as the account number.
            xmlWriter.WriteElementString("RecipientAccountNumberTxt", m_uniqueRecordID);

            if (sameRecipientInfo)
            {
                // The current recipient's TIN is reused as the previous TIN when the recipient
                // details did not change.
                xmlWriter.WriteElementString("PrevRecipientTIN", genData.DetailRecepientTIN);
                // In this branch every type code other than SSN is written as a business name.
                if (genData.DetailRecepientTINSubmittedTypeCD == "SSN")
                {
                    xmlWriter.WriteStartElement("PersonNm");
                    xmlWriter.WriteElementString("PersonFirstNm", genData.DetailRecepientPersonFirstNm);
                    if (!String.IsNullOrEmpty(genData.DetailRecepientPersonMiddleNm))
                    {
                        xmlWriter.WriteElementString("PersonMiddleNm", genData.DetailRecepientPersonMiddleNm);
                    }
                    xmlWriter.WriteElementString("PersonLastNm", genData.DetailRecepientPersonLastNm);
                    xmlWriter.WriteEndElement();
                }
                else
                {
                    xmlWriter.WriteStartElement("BusinessName");
                    xmlWriter.WriteElementString("BusinessNameLine1Txt", genData.DetailRecepientBusinessNameLineTxt1);
                    xmlWriter.WriteEndElement();
                }
            }
            else
            {
                // The grid's TIN with every hyphen removed, so a value written as 12-34 becomes
                // 1234.
                xmlWriter.WriteElementString("PrevRecipientTIN", m_correctedGrid.prevTIN.Replace("-", ""));
                // Here the sole-proprietor flag alone decides the name form, unlike the branch
                // above, which uses the TIN type code.
                if (m_correctedGrid.soleProprietor)
                {
                    xmlWriter.WriteStartElement("PersonNm");
                    // One stored full name is split by the validator into first, middle and last
                    // parts. The middle part is computed twice and written only when it is
                    // non-empty.
                    xmlWriter.WriteElementString("PersonFirstNm", validator.GetFirstName(m_correctedGrid.prevPersonName));
                    if (!String.IsNullOrEmpty(validator.GetMiddleName(m_correctedGrid.prevPersonName)))
                    {
                        xmlWriter.WriteElementString("PersonMiddleNm", validator.GetMiddleName(m_correctedGrid.prevPersonName));
                    }
                    xmlWriter.WriteElementString("PersonLastNm", validator.GetLastName(m_correctedGrid.prevPersonName));
                    xmlWriter.WriteEndElement();
                }
                else
                {
                    xmlWriter.WriteStartElement("BusinessName");
                    xmlWriter.WriteElementString("BusinessNameLine1Txt", m_correctedGrid.prevBusinessName);
                    xmlWriter.WriteEndElement();
                }
            }
            // Closes PrevSubmittedRecipientGrp.
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the fields every record type begins with: tax year, correction markers, record
        /// ID, the previous-recipient group and the current RecipientGrp with its address. It also
        /// adds the recipient's name to the summary whenever a name element is written. Every
        /// detail writer calls it right after opening its record element, so these fields always
        /// come before the form-specific ones.
        /// </summary>
        private void ComposeGeneralFrmDetails(ref XmlTextWriter xmlWriter, GenericFormData genericData)
        {

            //Genral Form Details (Common to all 1099 Xml)
            xmlWriter.WriteElementString("TaxYr", strTaxYear);
            // Every record from this class is flagged as corrected with the same detail code;
            // neither value depends on the grid's flags.
            xmlWriter.WriteElementString("CorrectedInd", "X");
            xmlWriter.WriteElementString("CorrectedDetailCd", "C");
            // RecordId is fixed at '1', matching the single record a submission here holds.
            xmlWriter.WriteElementString("RecordId", "1");

            // The previous-recipient group comes before RecipientGrp in the output.
            ComposePrevSubmittedRecipient(ref xmlWriter, genericData);

            xmlWriter.WriteStartElement("RecipientGrp");
            // For INDIVIDUAL this branch writes the RecipientTIN, type code and person name.
            if (genericData.DetailRecepientTINSubmittedTypeCD == "INDIVIDUAL")
            {
                // For INDIVIDUAL the middle name is skipped when null or empty; the SSN branch
                // below skips it only when null.
                xmlWriter.WriteElementString("RecipientTIN", genericData.DetailRecepientTIN);
                xmlWriter.WriteElementString("RecipientTINSubmittedTypeCd", genericData.DetailRecepientTINSubmittedTypeCD);
                xmlWriter.WriteStartElement("PersonNm");
                xmlWriter.WriteElementString("PersonFirstNm", genericData.DetailRecepientPersonFirstNm);
                if (!String.IsNullOrEmpty(genericData.DetailRecepientPersonMiddleNm))
                {
                    xmlWriter.WriteElementString("PersonMiddleNm", genericData.DetailRecepientPersonMiddleNm);
                }
                xmlWriter.WriteElementString("PersonLastNm", genericData.DetailRecepientPersonLastNm);
                xmlWriter.WriteEndElement();

                // The summary shows first and last name only, followed by a separator line.
                m_validComp.Add("Recipient Name:" + " " + genericData.DetailRecepientPersonFirstNm + " " + genericData.DetailRecepientPersonLastNm);
                m_validComp.Add("--------------------------");
            }
            else
            {
                // For every code other than INDIVIDUAL, the TIN and type code are written. A person
                // name follows for an SSN and a business name for an EIN, the types the recipient
                // processor sets; any other code gets neither.
                xmlWriter.WriteElementString("RecipientTIN", genericData.DetailRecepientTIN);
                xmlWriter.WriteElementString("RecipientTINSubmittedTypeCd", genericData.DetailRecepientTINSubmittedTypeCD);

                if (genericData.DetailRecepientTINSubmittedTypeCD == "SSN")
                {
                    xmlWriter.WriteStartElement("PersonNm");
                    xmlWriter.WriteElementString("PersonFirstNm", genericData.DetailRecepientPersonFirstNm);
                    // Only null is skipped here, so an empty middle name produces an empty
                    // PersonMiddleNm element.
                    if (genericData.DetailRecepientPersonMiddleNm != null)
                    {
                        xmlWriter.WriteElementString("PersonMiddleNm", genericData.DetailRecepientPersonMiddleNm);
                    }
                    xmlWriter.WriteElementString("PersonLastNm", genericData.DetailRecepientPersonLastNm);
                    xmlWriter.WriteEndElement();
                    m_validComp.Add("Recipient Name:" + " " + genericData.DetailRecepientPersonFirstNm + " " + genericData.DetailRecepientPersonLastNm);
                    m_validComp.Add("--------------------------");
                }
                else if (genericData.DetailRecepientTINSubmittedTypeCD == "EIN")
                {
                    xmlWriter.WriteStartElement("BusinessName");
                    xmlWriter.WriteElementString("BusinessNameLine1Txt", genericData.DetailRecepientBusinessNameLineTxt1);
                    xmlWriter.WriteEndElement();
                    // Summary line for a business recipient. A code that is neither SSN nor EIN
                    // adds no recipient line to the summary.
                    m_validComp.Add("Recipient Business Name:" + " " + genericData.DetailRecepientBusinessNameLineTxt1);
                    m_validComp.Add("--------------------------");
                }
                
            }
            // The address goes inside RecipientGrp, after the name.
            ComposeUSAddress(ref xmlWriter, genericData);

            // Closes RecipientGrp.
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the recipient's MailingAddressGrp and USAddress, with the ZIP passed through the
        /// validator's GetZip.
        /// </summary>
        private void ComposeUSAddress(ref XmlTextWriter xmlWriter, GenericFormData current1099Gen)
        {
            xmlWriter.WriteStartElement("MailingAddressGrp");
            xmlWriter.WriteStartElement("USAddress");
            //USAddress - Recipiend
            xmlWriter.WriteElementString("AddressLine1Txt", current1099Gen.DetailRecepientAddressLine1);

            // The line is skipped only when it equals the empty string. A null second line passes
            // this test and is written as an empty element.
            if (current1099Gen.DetailRecepientAddressLine2 != "")
            {
                xmlWriter.WriteElementString("AddressLine2Txt", current1099Gen.DetailRecepientAddressLine2);
            }

            xmlWriter.WriteElementString("CityNm", current1099Gen.DetailRecepientCityNm);
            xmlWriter.WriteElementString("StateAbbreviationCd", current1099Gen.DetailRecepientStateAbbreviationCd);
            // The ZIP is normalized by FormValidator.GetZip before writing; the other address
            // fields are written as stored.
            xmlWriter.WriteElementString("ZIPCd", validator.GetZip(current1099Gen.DetailRecepientZIPCd));

            // Closes USAddress and then MailingAddressGrp.
            xmlWriter.WriteEndElement();
            xmlWriter.WriteEndElement();

        }

        /// <summary>
        /// Writes the two 1099-A totals, using the processor's correction variant. Unlike the types
        /// that carry state lists, no State elements follow.
        /// </summary>
        private void Compose1099ATotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099AData _1099A_TotalGrp = _1099a.Process1099ATotalGrp_Correction(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099ATotalsGrp");
                xmlWriter.WriteElementString("TotalPrincipalBalanceDueAmt", _1099A_TotalGrp.e1099A_TotalPrincipalBalanceDueAmt);

                xmlWriter.WriteElementString("TotalFairMarketValueAmt", _1099A_TotalGrp.e1099A_TotalFairMarketValueAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes one IRS1099A record: the common fields first, then the acquisition date and the
        /// property description only when present. The amounts and the liability indicator are
        /// always written.
        /// </summary>
        private void Compose1099ADetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            // Generic data is fetched before the form data here; both calls receive m_err by
            // reference.
            GenericFormData _1099_GenericData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            Form1099AData _1099A_Detail = _1099a.ProcessADetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099A");


            //General Form Details
            ComposeGeneralFrmDetails(ref xmlWriter, _1099_GenericData);

            //Specifi Details
            if (!string.IsNullOrEmpty(_1099A_Detail.e1099A_DetailAbandonmentOrAcquisitionDt))
            {
                // Guarded fields are skipped when null or empty, because WriteElementString would
                // otherwise still emit an empty element.
                xmlWriter.WriteElementString("AbandonmentOrAcquisitionDt", _1099A_Detail.e1099A_DetailAbandonmentOrAcquisitionDt);
            }
            // Unguarded fields are always written, as empty elements when the processor leaves
            // them null or empty.
            xmlWriter.WriteElementString("PrincipalBalanceDueAmt", _1099A_Detail.e1099A_DetailPrincipalBalanceDueAmt);
            xmlWriter.WriteElementString("FairMarketValueAmt", _1099A_Detail.e1099A_DetailFairMarketValueAmt);
            xmlWriter.WriteElementString("PersonallyLiableInd", _1099A_Detail.e1099A_DetailPersonallyLiableInd);
            if (!string.IsNullOrEmpty(_1099A_Detail.e1099A_DetailPropertyDesc1))
            {
                xmlWriter.WriteElementString("PropertyDesc", _1099A_Detail.e1099A_DetailPropertyDesc1);
            }



            // Closes IRS1099A.
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes IRS1099BTotalsGrp and, after it closes, one State element per entry in the
        /// processor's state list. The State elements are siblings of the totals group inside
        /// SubmissionSummaryGrp.
        /// </summary>
        private void Compose1099BTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099BData _1099B_TotalGrp = _1099b.Process1099BTotalGrp_Corrected(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099BTotalsGrp");
                xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099B_TotalGrp.e1099B_TotalFederalIncomeTaxWithheldAmt);
                xmlWriter.WriteElementString("TotalProceedsAmt", _1099B_TotalGrp.e1099B_TotalProceedsAmt);
                xmlWriter.WriteElementString("TotalCostOrOtherBasisAmt", _1099B_TotalGrp.e1099B_TotalCostOrOtherBasisAmt);
                xmlWriter.WriteElementString("TotalAccruedMarketDiscountAmt", _1099B_TotalGrp.e1099B_TotalAccruedMarketDiscountAmt);
                xmlWriter.WriteElementString("TotalNondeductibleWashSaleLossAmt", _1099B_TotalGrp.e1099B_TotalNondeductibleWashSaleLossAmt);
                xmlWriter.WriteElementString("TotalTYClosedContractProfitLossAmt", _1099B_TotalGrp.e1099B_TotalTYClosedContractProfitLossAmt);
                xmlWriter.WriteElementString("TotalPriorYrOpenCntrctProfitLossAmt", _1099B_TotalGrp.e1099B_TotalPriorYrOpenCntrctProfitLossAmt);
                xmlWriter.WriteElementString("TotalCYOpenCntrctProfitLossAmt", _1099B_TotalGrp.e1099B_TotalCYOpenCntrctProfitLossAmt);
                xmlWriter.WriteElementString("TotalCntrctAggregateProfitLossAmt", _1099B_TotalGrp.e1099B_TotalCntrctAggregateProfitLossAmt);
                xmlWriter.WriteElementString("TotalBarterAmt", _1099B_TotalGrp.e1099B_TotalBarterAmt);
            xmlWriter.WriteEndElement();

            // A null list writes no State elements, and so does an empty one.
            if (_1099B_TotalGrp.e1099B_TotalStateList != null)
            {
                foreach (_1099BStateData states in _1099B_TotalGrp.e1099B_TotalStateList)
                    {
                    // Each State element carries that state's code, form count and state tax,
                    // while every other amount repeats the group-wide totals. Two states therefore
                    // show identical federal and proceeds totals.
                    xmlWriter.WriteStartElement("State");
                        xmlWriter.WriteElementString("StateAbbreviationCd", states.e1099B_StateTotalStateAbbreviationCd);
                        xmlWriter.WriteElementString("TotalReportedRcpntFormCnt", states.e1099B_StateTotalTotalReportedRcpntFormCnt);
                        xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099B_TotalGrp.e1099B_TotalFederalIncomeTaxWithheldAmt);
                        xmlWriter.WriteElementString("TotalStateTaxWithheldAmt", states.e1099B_StateTotalStateTaxWithheldAmt);

                        // The remaining amounts are copied from the group totals in the same order
                        // as in IRS1099BTotalsGrp.
                        xmlWriter.WriteElementString("TotalProceedsAmt", _1099B_TotalGrp.e1099B_TotalProceedsAmt);
                        xmlWriter.WriteElementString("TotalCostOrOtherBasisAmt", _1099B_TotalGrp.e1099B_TotalCostOrOtherBasisAmt);
                        xmlWriter.WriteElementString("TotalAccruedMarketDiscountAmt", _1099B_TotalGrp.e1099B_TotalAccruedMarketDiscountAmt);
                        xmlWriter.WriteElementString("TotalNondeductibleWashSaleLossAmt", _1099B_TotalGrp.e1099B_TotalNondeductibleWashSaleLossAmt);
                        xmlWriter.WriteElementString("TotalTYClosedContractProfitLossAmt", _1099B_TotalGrp.e1099B_TotalTYClosedContractProfitLossAmt);
                        xmlWriter.WriteElementString("TotalPriorYrOpenCntrctProfitLossAmt", _1099B_TotalGrp.e1099B_TotalPriorYrOpenCntrctProfitLossAmt);
                        xmlWriter.WriteElementString("TotalCYOpenCntrctProfitLossAmt", _1099B_TotalGrp.e1099B_TotalCYOpenCntrctProfitLossAmt);
                        xmlWriter.WriteElementString("TotalCntrctAggregateProfitLossAmt", _1099B_TotalGrp.e1099B_TotalCntrctAggregateProfitLossAmt);
                        xmlWriter.WriteElementString("TotalBarterAmt", _1099B_TotalGrp.e1099B_TotalBarterAmt);
                    xmlWriter.WriteEndElement();
                    }
                }

            }
        /// <summary>
        /// Writes one IRS1099B record: the common fields, two indicators, then the checkbox code,
        /// description and dates only when present. Amounts and indicators follow in a fixed order,
        /// and one StateTaxInfo is written per state entry.
        /// </summary>
        private void Compose1099BDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            GenericFormData _1099_GenericData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            Form1099BData _1099B_Detail = _1099b.Process1099BDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);


            xmlWriter.WriteStartElement("IRS1099B");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099_GenericData);

            //Specific Details
            xmlWriter.WriteElementString("SecondTINNoticeInd", _1099B_Detail.e1099B_DetailSecondTINNoticeInd);
            xmlWriter.WriteElementString("FATCAFilingRequirementInd", _1099B_Detail.e1099B_DetailFATCAFilingRequirementInd);
            // Optional text fields are written only when non-empty; the amounts and indicators
            // after them are written every time.
            if (!string.IsNullOrEmpty(_1099B_Detail.e1099B_DetailForm8949ApplicableCheckboxCd))
            {
                xmlWriter.WriteElementString("Form8949ApplicableCheckboxCd", _1099B_Detail.e1099B_DetailForm8949ApplicableCheckboxCd);
            }            
            if (!string.IsNullOrEmpty(_1099B_Detail.e1099B_DetailPropertyDesc))
            {
                xmlWriter.WriteElementString("PropertyDesc", _1099B_Detail.e1099B_DetailPropertyDesc);
            }
            if (!string.IsNullOrEmpty(_1099B_Detail.e1099B_DetailAcquiredDt))
            {
                xmlWriter.WriteElementString("AcquiredDt", _1099B_Detail.e1099B_DetailAcquiredDt);
            }
            if (!string.IsNullOrEmpty(_1099B_Detail.e1099B_DetailSoldOrDisposedDt))
            {
                xmlWriter.WriteElementString("SoldOrDisposedDt", _1099B_Detail.e1099B_DetailSoldOrDisposedDt);
            }
            
            xmlWriter.WriteElementString("ProceedsAmt", _1099B_Detail.e1099B_DetailProceedsAmt);
            xmlWriter.WriteElementString("CostOrOtherBasisAmt", _1099B_Detail.e1099B_DetailCostOrOtherBasisAmt);
            xmlWriter.WriteElementString("AccruedMarketDiscountAmt", _1099B_Detail.e1099B_DetailAccruedMarketDiscountAmt);
            xmlWriter.WriteElementString("NondeductibleWashSaleLossAmt", _1099B_Detail.e1099B_DetailNondeductibleWashSaleLossAmt);
            xmlWriter.WriteElementString("ShortTermGainLossInd", _1099B_Detail.e1099B_DetailShortTermGainLossInd);
            xmlWriter.WriteElementString("LongTermGainLossInd", _1099B_Detail.e1099B_DetailLongTermGainLossInd);
            xmlWriter.WriteElementString("OrdinaryInd", _1099B_Detail.e1099B_DetailOrdinaryInd);
            xmlWriter.WriteElementString("CollectiblesInd", _1099B_Detail.e1099B_DetailCollectiblesInd);
            xmlWriter.WriteElementString("QOFInd", _1099B_Detail.e1099B_DetailQOFInd);
            xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099B_Detail.e1099B_DetailFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("NoncoveredSecurityInd", _1099B_Detail.e1099B_DetailNoncoveredSecurityInd);
            xmlWriter.WriteElementString("GrossProceedsInd", _1099B_Detail.e1099B_DetailGrossProceedsInd);
            xmlWriter.WriteElementString("NetProceedsInd", _1099B_Detail.e1099B_DetailNetProceedsInd);
            xmlWriter.WriteElementString("LossNotAllowedInd", _1099B_Detail.e1099B_DetailLossNotAllowedInd);
            xmlWriter.WriteElementString("TYClosedContractProfitLossAmt", _1099B_Detail.e1099B_DetailTYClosedContractProfitLossAmt);
            xmlWriter.WriteElementString("PriorYrOpenCntrctProfitLossAmt", _1099B_Detail.e1099B_DetailPriorYrOpenCntrctProfitLossAmt);
            xmlWriter.WriteElementString("CYOpenCntrctProfitLossAmt", _1099B_Detail.e1099B_DetailCYOpenCntrctProfitLossAmt);
            xmlWriter.WriteElementString("CntrctAggregateProfitLossAmt", _1099B_Detail.e1099B_DetailCntrctAggregateProfitLossAmt);
            xmlWriter.WriteElementString("BasisReportedInd", _1099B_Detail.e1099B_DetailBasisReportedInd);
            xmlWriter.WriteElementString("BarterAmt", _1099B_Detail.e1099B_DetailBarterAmt);

            // A null state list writes no StateTaxInfo; otherwise the loop visits the entries by
            // index, in list order.
            if (_1099B_Detail.e1099B_DetailsStateList != null)
            {
                for (int i = 0, il = _1099B_Detail.e1099B_DetailsStateList.Count; i < il; i++)
                {
                    // StateTaxInfo holds StateCd and a nested State element with the state ID
                    // number and the withheld amount.
                    xmlWriter.WriteStartElement("StateTaxInfo");
                        xmlWriter.WriteElementString("StateCd", _1099B_Detail.e1099B_DetailsStateList[i].DetailStateAbbreviationCd);
                        xmlWriter.WriteStartElement("State");
                            xmlWriter.WriteElementString("StateIdNum", _1099B_Detail.e1099B_DetailsStateList[i].DetailStateidNum);
                            xmlWriter.WriteElementString("StateTaxWithheldAmt", _1099B_Detail.e1099B_DetailsStateList[i].DetailStateTaxWithheldAmt);
                        xmlWriter.WriteEndElement(); //End Statesss
                    xmlWriter.WriteEndElement();
                }
            }
            // Closes IRS1099B, so the StateTaxInfo elements end up inside the record.
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the three 1099-C totals. These fields are converted with ToString(), unlike the
        /// string fields written elsewhere.
        /// </summary>
        private void Compose1099CTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            _1099Cdata _1099C_TotalGrp = _1099c.Process1099CTotalGrp_Corrected(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099CTotalsGrp");
                xmlWriter.WriteElementString("TotalDebtDischargeAmt", _1099C_TotalGrp.e1099C_TotalDebtDischargeAmt.ToString());
                xmlWriter.WriteElementString("TotalInterestAmt", _1099C_TotalGrp.e1099C_TotalInterestAmt.ToString());
                xmlWriter.WriteElementString("TotalFairMarketValueAmt", _1099C_TotalGrp.e1099C_TotalFairMarketValueAmt.ToString());
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes one IRS1099C record. The event date and the debt description appear only when
        /// present; the amounts and the liability and event indicators are always written.
        /// </summary>
        private void Compose1099CDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            // Generic data first, then the 1099-C data; both receive m_err by reference.
            GenericFormData _1099_GenericData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);
            _1099Cdata _1099C_Detail = _1099c.Process1099CDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);
    
            xmlWriter.WriteStartElement("IRS1099C");
                ComposeGeneralFrmDetails(ref xmlWriter, _1099_GenericData);
                if (!String.IsNullOrEmpty(_1099C_Detail.e1099C_DetailIdentifiableEventDt))
                {
                    xmlWriter.WriteElementString("IdentifiableEventDt", _1099C_Detail.e1099C_DetailIdentifiableEventDt);
                }
                xmlWriter.WriteElementString("DebtDischargeAmt", _1099C_Detail.e1099C_DetailDebtDischargeAmt);
                xmlWriter.WriteElementString("InterestAmt", _1099C_Detail.e1099C_DetailInterestAmt);
                if (!String.IsNullOrEmpty(_1099C_Detail.e1099C_DetailDebtDesc))
                {
                    xmlWriter.WriteElementString("DebtDesc", _1099C_Detail.e1099C_DetailDebtDesc);
                }
                xmlWriter.WriteElementString("DebtorLiableDebtRepaymentInd", _1099C_Detail.e1099C_DetailDebtorLiableDebtRepaymentInd);
                xmlWriter.WriteElementString("IdentifiableEventCd", _1099C_Detail.e1099C_DetailIdentifiableEventCd);
                xmlWriter.WriteElementString("FairMarketValueAmt", _1099C_Detail.e1099C_DetailFairMarketValueAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes IRS1099DIVTotalsGrp and, after it closes, one State element per state entry. Each
        /// State repeats every group total next to the state's own code, form count and state tax.
        /// </summary>
        private void Compose1099DIVTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            DivFormData _1099DIV_TotalGrp = _1099div.Process1099DivTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099DIVTotalsGrp");
                xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099DIV_TotalGrp.e1099DIV_TotalFederalIncomeTaxWithheldAmt);
                xmlWriter.WriteElementString("TotalOrdinaryDividendsAmt", _1099DIV_TotalGrp.e1099DIV_TotalTotalOrdinaryDividendsAmt);
                xmlWriter.WriteElementString("TotalQualifiedDividendsAmt", _1099DIV_TotalGrp.e1099DIV_TotalQualifiedDividendsAmt);
                xmlWriter.WriteElementString("TotalTotalCapitalDistributionsAmt", _1099DIV_TotalGrp.e1099DIV_TotalTotalCapitalDistributionsAmt);
                xmlWriter.WriteElementString("TotalUnrecapturedSection1250GainAmt", _1099DIV_TotalGrp.e1099DIV_TotalUnrecapturedSection1250GainAmt);
                xmlWriter.WriteElementString("TotalCapitalGainSect1202Amt", _1099DIV_TotalGrp.e1099DIV_TotalCapitalGainSect1202Amt);
                xmlWriter.WriteElementString("TotalCollectibles28PercentGainAmt", _1099DIV_TotalGrp.e1099DIV_TotalCollectibles28PercentGainAmt);
                xmlWriter.WriteElementString("TotalSection897OrdinaryDividendsAmt", _1099DIV_TotalGrp.e1099DIV_TotalSection897OrdinaryDividendsAmt);
                xmlWriter.WriteElementString("TotalSection897CapitalGainAmt", _1099DIV_TotalGrp.e1099DIV_TotalSection897CapitalGainAmt);
                xmlWriter.WriteElementString("TotalNondividendDistributionsAmt", _1099DIV_TotalGrp.e1099DIV_TotalNondividendDistributionsAmt);
                xmlWriter.WriteElementString("TotalSection199ADividendsAmt", _1099DIV_TotalGrp.e1099DIV_TotalSection199ADividendsAmt);
                xmlWriter.WriteElementString("TotalInvestmentExpenseAmt", _1099DIV_TotalGrp.e1099DIV_TotalInvestmentExpenseAmt);

            // The foreign taxes total is written only when non-empty, both in the totals group and
            // in each State element.
            if (!String.IsNullOrEmpty(_1099DIV_TotalGrp.e1099DIV_TotalForeignTaxesPaidAmt))
                    {
                    xmlWriter.WriteElementString("TotalForeignTaxesPaidAmt", _1099DIV_TotalGrp.e1099DIV_TotalForeignTaxesPaidAmt);
                }
                xmlWriter.WriteElementString("TotalCashLiquidationDistriAmt", _1099DIV_TotalGrp.e1099DIV_TotalCashLiquidationDistriAmt);
                xmlWriter.WriteElementString("TotalNoncashLiquidationDistriAmt", _1099DIV_TotalGrp.e1099DIV_TotalNoncashLiquidationDistriAmt);
                xmlWriter.WriteElementString("TotalExemptInterestDividendsAmt", _1099DIV_TotalGrp.e1099DIV_TotalExemptInterestDividendsAmt);
                xmlWriter.WriteElementString("TotalPrivateActivityBondIntDivAmt", _1099DIV_TotalGrp.e1099DIV_TotalPrivateActivityBondIntDivAmt);
            xmlWriter.WriteEndElement();

            // State entries here are DivFormData objects, read only for their state total fields.
            if (_1099DIV_TotalGrp.e1099DIVTotalStateList != null)
            {
                foreach (DivFormData states in _1099DIV_TotalGrp.e1099DIVTotalStateList)
                {
                    xmlWriter.WriteStartElement("State");
                        xmlWriter.WriteElementString("StateAbbreviationCd", states.e1099DIV_StateTotalStateAbbreviationCd);
                        xmlWriter.WriteElementString("TotalReportedRcpntFormCnt", states.e1099DIV_StateTotalTotalReportedRcpntFormCnt);
                        // Each State element carries the group's federal withholding next to the
                        // state's own withholding.
                        xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099DIV_TotalGrp.e1099DIV_TotalFederalIncomeTaxWithheldAmt);
                        xmlWriter.WriteElementString("TotalStateTaxWithheldAmt", states.e1099DIV_StateTotalStateTaxWithheldAmt);

                        xmlWriter.WriteElementString("TotalOrdinaryDividendsAmt", _1099DIV_TotalGrp.e1099DIV_TotalTotalOrdinaryDividendsAmt);
                        xmlWriter.WriteElementString("TotalQualifiedDividendsAmt", _1099DIV_TotalGrp.e1099DIV_TotalQualifiedDividendsAmt);
                        xmlWriter.WriteElementString("TotalTotalCapitalDistributionsAmt", _1099DIV_TotalGrp.e1099DIV_TotalTotalCapitalDistributionsAmt);
                        xmlWriter.WriteElementString("TotalUnrecapturedSection1250GainAmt", _1099DIV_TotalGrp.e1099DIV_TotalUnrecapturedSection1250GainAmt);
                        xmlWriter.WriteElementString("TotalCapitalGainSect1202Amt", _1099DIV_TotalGrp.e1099DIV_TotalCapitalGainSect1202Amt);
                        xmlWriter.WriteElementString("TotalCollectibles28PercentGainAmt", _1099DIV_TotalGrp.e1099DIV_TotalCollectibles28PercentGainAmt);
                        xmlWriter.WriteElementString("TotalSection897OrdinaryDividendsAmt", _1099DIV_TotalGrp.e1099DIV_TotalSection897OrdinaryDividendsAmt);
                        xmlWriter.WriteElementString("TotalSection897CapitalGainAmt", _1099DIV_TotalGrp.e1099DIV_TotalSection897CapitalGainAmt);
                        xmlWriter.WriteElementString("TotalNondividendDistributionsAmt", _1099DIV_TotalGrp.e1099DIV_TotalNondividendDistributionsAmt);
                        xmlWriter.WriteElementString("TotalSection199ADividendsAmt", _1099DIV_TotalGrp.e1099DIV_TotalSection199ADividendsAmt);
                        xmlWriter.WriteElementString("TotalInvestmentExpenseAmt", _1099DIV_TotalGrp.e1099DIV_TotalInvestmentExpenseAmt);

                        if (!String.IsNullOrEmpty(_1099DIV_TotalGrp.e1099DIV_TotalForeignTaxesPaidAmt))
                            {
                            xmlWriter.WriteElementString("TotalForeignTaxesPaidAmt", _1099DIV_TotalGrp.e1099DIV_TotalForeignTaxesPaidAmt);
                        }
                        xmlWriter.WriteElementString("TotalCashLiquidationDistriAmt", _1099DIV_TotalGrp.e1099DIV_TotalCashLiquidationDistriAmt);
                        xmlWriter.WriteElementString("TotalNoncashLiquidationDistriAmt", _1099DIV_TotalGrp.e1099DIV_TotalNoncashLiquidationDistriAmt);
                        xmlWriter.WriteElementString("TotalExemptInterestDividendsAmt", _1099DIV_TotalGrp.e1099DIV_TotalExemptInterestDividendsAmt);
                        xmlWriter.WriteElementString("TotalPrivateActivityBondIntDivAmt", _1099DIV_TotalGrp.e1099DIV_TotalPrivateActivityBondIntDivAmt);
                    xmlWriter.WriteEndElement();
                    }
                }
        }

        /// <summary>
        /// Writes one IRS1099DIV record: the common fields, the FATCA and second-notice indicators,
        /// the dividend amounts, then the state entries. ForeignTaxesPaidAmt is always written,
        /// while the foreign country code is added only when present.
        /// </summary>
        private void Compose1099DivDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            GenericFormData _1099_GenericData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            DivFormData _1099Div_Detail = _1099div.Process1099DIVDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099DIV");
                ComposeGeneralFrmDetails(ref xmlWriter, _1099_GenericData);
                //Specific
                xmlWriter.WriteElementString("FATCAFilingRequirementInd", _1099Div_Detail.e1099DIV_DetailFATCAFilingRequirementInd);
                xmlWriter.WriteElementString("SecondTINNoticeInd", _1099Div_Detail.e1099DIV_DetailSecondTINNoticeInd);
                xmlWriter.WriteElementString("TotalOrdinaryDividendsAmt", _1099Div_Detail.e1099DIV_DetailTotalOrdinaryDividendsAmt);
                xmlWriter.WriteElementString("QualifiedDividendsAmt", _1099Div_Detail.e1099DIV_DetailQualifiedDividendsAmt);
                xmlWriter.WriteElementString("TotalCapitalDistributionsAmt", _1099Div_Detail.e1099DIV_DetailTotalCapitalDistributionsAmt);
                xmlWriter.WriteElementString("UnrecapturedSection1250GainAmt", _1099Div_Detail.e1099DIV_DetailUnrecapturedSection1250GainAmt);
                xmlWriter.WriteElementString("CapitalGainSect1202Amt", _1099Div_Detail.e1099DIV_DetailCapitalGainSect1202Amt);
                xmlWriter.WriteElementString("Collectibles28PercentGainAmt", _1099Div_Detail.e1099DIV_DetailCollectibles28PercentGainAmt);
                xmlWriter.WriteElementString("Section897OrdinaryDividendsAmt", _1099Div_Detail.e1099DIV_DetailSection897OrdinaryDividendsAmt);
                xmlWriter.WriteElementString("Section897CapitalGainAmt", _1099Div_Detail.e1099DIV_DetailSection897CapitalGainAmt);
                xmlWriter.WriteElementString("NondividendDistributionsAmt", _1099Div_Detail.e1099DIV_DetailNondividendDistributionsAmt);
                xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099Div_Detail.e1099DIV_DetailFederalIncomeTaxWithheldAmt);
                xmlWriter.WriteElementString("Section199ADividendsAmt", _1099Div_Detail.e1099DIV_DetailSection199ADividendsAmt);
                xmlWriter.WriteElementString("InvestmentExpenseAmt", _1099Div_Detail.e1099DIV_DetailInvestmentExpenseAmt);
                xmlWriter.WriteElementString("ForeignTaxesPaidAmt", _1099Div_Detail.e1099DIV_DetailForeignTaxesPaidAmt);
                // The country code is written only when non-empty, directly after the foreign
                // taxes amount.
                if (!String.IsNullOrEmpty(_1099Div_Detail.e1099DIV_DetailForeignCountryOrUSPossessionCd))
                {
                    xmlWriter.WriteElementString("ForeignCountryOrUSPossessionCd", _1099Div_Detail.e1099DIV_DetailForeignCountryOrUSPossessionCd);
                }
                xmlWriter.WriteElementString("CashLiquidationDistriAmt", _1099Div_Detail.e1099DIV_DetailCashLiquidationDistriAmt);
                xmlWriter.WriteElementString("NoncashLiquidationDistriAmt", _1099Div_Detail.e1099DIV_DetailNoncashLiquidationDistriAmt);
                xmlWriter.WriteElementString("ExemptInterestDividendsAmt", _1099Div_Detail.e1099DIV_DetailExemptInterestDividendsAmt);
                xmlWriter.WriteElementString("PrivateActivityBondIntDivAmt", _1099Div_Detail.e1099DIV_DetailPrivateActivityBondIntDivAmt);

                // One StateTaxInfo per entry, built the same way as in the other forms with state
                // lists.
                if (_1099Div_Detail.e1099DIVDetailStateList != null)
                {
                    for (int i = 0, il = _1099Div_Detail.e1099DIVDetailStateList.Count; i < il; i++)
                    {
                        xmlWriter.WriteStartElement("StateTaxInfo");
                            xmlWriter.WriteElementString("StateCd", _1099Div_Detail.e1099DIVDetailStateList[i].DetailStateAbbreviationCd);
                            xmlWriter.WriteStartElement("State");
                                xmlWriter.WriteElementString("StateIdNum", _1099Div_Detail.e1099DIVDetailStateList[i].DetailStateidNum);
                                xmlWriter.WriteElementString("StateTaxWithheldAmt", _1099Div_Detail.e1099DIVDetailStateList[i].DetailStateTaxWithheldAmt);
                            xmlWriter.WriteEndElement(); //End Statesss
                        xmlWriter.WriteEndElement();
                    }
                }
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes IRS1099INTTotalsGrp and the per-state State elements. Every total, including
        /// foreign taxes, is written unconditionally.
        /// </summary>
        private void Compose1099INTTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099IntRecord _1099INT_TotalGrp = _1099int.Process1099INTTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099INTTotalsGrp");
                xmlWriter.WriteElementString("TotalInterestIncomeAmt", _1099INT_TotalGrp.e1099INT_TotalInterestIncomeAmt);
                xmlWriter.WriteElementString("TotalEarlyWithdrawalPenaltyAmt", _1099INT_TotalGrp.e1099INT_TotalEarlyWithdrawalPenaltyAmt);
                xmlWriter.WriteElementString("TotalUSSavingsBondsTreasObligIntAmt", _1099INT_TotalGrp.e1099INT_TotalUSSavingsBondsTreasObligIntAmt);
                xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099INT_TotalGrp.e1099INT_TotalFederalIncomeTaxWithheldAmt);
                xmlWriter.WriteElementString("TotalInvestmentExpenseAmt", _1099INT_TotalGrp.e1099INT_TotalInvestmentExpenseAmt);
                xmlWriter.WriteElementString("TotalForeignTaxesPaidAmt", _1099INT_TotalGrp.e1099INT_TotalForeignTaxesPaidAmt);
                xmlWriter.WriteElementString("TotalTaxExemptInterestAmt", _1099INT_TotalGrp.e1099INT_TotalTaxExemptInterestAmt);
                xmlWriter.WriteElementString("TotalSpcfdPrvtActyBondInterestAmt", _1099INT_TotalGrp.e1099INT_TotalSpcfdPrvtActyBondInterestAmt);
                xmlWriter.WriteElementString("TotalMarketDiscountAmt", _1099INT_TotalGrp.e1099INT_TotalMarketDiscountAmt);
                xmlWriter.WriteElementString("TotalBondPremiumAmt", _1099INT_TotalGrp.e1099INT_TotalBondPremiumAmt);
                xmlWriter.WriteElementString("TotalTreasuryObligBondPremiumAmt", _1099INT_TotalGrp.e1099INT_TotalTreasuryObligBondPremiumAmt);
                xmlWriter.WriteElementString("TotalTaxExemptBondPremiumAmt", _1099INT_TotalGrp.e1099INT_TotalTaxExemptBondPremiumAmt);
            xmlWriter.WriteEndElement();

            if (_1099INT_TotalGrp.e1099INT_TotalState != null)
            {
                foreach (Form1099IntRecord states in _1099INT_TotalGrp.e1099INT_TotalState)
                    {
                    xmlWriter.WriteStartElement("State");
                        xmlWriter.WriteElementString("StateAbbreviationCd", states.e1099INT_StateTotalStateAbbreviationCd);
                        xmlWriter.WriteElementString("TotalReportedRcpntFormCnt", states.e1099INT_StateTotalTotalReportedRcpntFormCnt);
                        // In the INT State element, the state tax follows the form count directly,
                        // and federal withholding appears later among the repeated totals. The B,
                        // DIV, K and MISC writers place federal withholding first.
                        xmlWriter.WriteElementString("TotalStateTaxWithheldAmt", states.e1099INT_StateTotalStateTaxWithheldAmt);

                        xmlWriter.WriteElementString("TotalInterestIncomeAmt", _1099INT_TotalGrp.e1099INT_TotalInterestIncomeAmt);
                        xmlWriter.WriteElementString("TotalEarlyWithdrawalPenaltyAmt", _1099INT_TotalGrp.e1099INT_TotalEarlyWithdrawalPenaltyAmt);
                        xmlWriter.WriteElementString("TotalUSSavingsBondsTreasObligIntAmt", _1099INT_TotalGrp.e1099INT_TotalUSSavingsBondsTreasObligIntAmt);
                        xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099INT_TotalGrp.e1099INT_TotalFederalIncomeTaxWithheldAmt);
                        xmlWriter.WriteElementString("TotalInvestmentExpenseAmt", _1099INT_TotalGrp.e1099INT_TotalInvestmentExpenseAmt);
                        xmlWriter.WriteElementString("TotalForeignTaxesPaidAmt", _1099INT_TotalGrp.e1099INT_TotalForeignTaxesPaidAmt);
                        xmlWriter.WriteElementString("TotalTaxExemptInterestAmt", _1099INT_TotalGrp.e1099INT_TotalTaxExemptInterestAmt);
                        xmlWriter.WriteElementString("TotalSpcfdPrvtActyBondInterestAmt", _1099INT_TotalGrp.e1099INT_TotalSpcfdPrvtActyBondInterestAmt);
                        xmlWriter.WriteElementString("TotalMarketDiscountAmt", _1099INT_TotalGrp.e1099INT_TotalMarketDiscountAmt);
                        xmlWriter.WriteElementString("TotalBondPremiumAmt", _1099INT_TotalGrp.e1099INT_TotalBondPremiumAmt);
                        xmlWriter.WriteElementString("TotalTreasuryObligBondPremiumAmt", _1099INT_TotalGrp.e1099INT_TotalTreasuryObligBondPremiumAmt);
                        xmlWriter.WriteElementString("TotalTaxExemptBondPremiumAmt", _1099INT_TotalGrp.e1099INT_TotalTaxExemptBondPremiumAmt);
                    xmlWriter.WriteEndElement();
                    }
                }
        }

        /// <summary>
        /// Writes one IRS1099INT record: the common fields, two indicators, twelve amounts in fixed
        /// order, then the StateTaxInfo entries.
        /// </summary>
        private void Compose1099INTDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            GenericFormData _1099_GenericData = generic.ProcessGenericData(strCompanyID,current1099, ref m_err);

            Form1099IntRecord _1099INT_Detail = _1099int.Process1099INTDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099INT");
                ComposeGeneralFrmDetails(ref xmlWriter, _1099_GenericData);
                //Specific Details
                xmlWriter.WriteElementString("SecondTINNoticeInd", _1099INT_Detail.e1099INT_DetailSecondTINNoticeInd);
                xmlWriter.WriteElementString("FATCAFilingRequirementInd", _1099INT_Detail.e1099INT_DetailFATCAFilingRequirementInd);
                xmlWriter.WriteElementString("InterestIncomeAmt", _1099INT_Detail.e1099INT_DetailInterestIncomeAmt);
                xmlWriter.WriteElementString("EarlyWithdrawalPenaltyAmt", _1099INT_Detail.e1099INT_DetailEarlyWithdrawalPenaltyAmt);
                xmlWriter.WriteElementString("USSavingsBondsTreasObligIntAmt", _1099INT_Detail.e1099INT_DetailUSSavingsBondsTreasObligIntAmt);
                xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099INT_Detail.e1099INT_DetailFederalIncomeTaxWithheldAmt);
                xmlWriter.WriteElementString("InvestmentExpenseAmt", _1099INT_Detail.e1099INT_DetailInvestmentExpenseAmt);
                xmlWriter.WriteElementString("ForeignTaxesPaidAmt", _1099INT_Detail.e1099INT_DetailForeignTaxesPaidAmt);
                xmlWriter.WriteElementString("TaxExemptInterestAmt", _1099INT_Detail.e1099INT_DetailTaxExemptInterestAmt);
                xmlWriter.WriteElementString("SpcfdPrvtActyBondInterestAmt", _1099INT_Detail.e1099INT_DetailSpcfdPrvtActyBondInterestAmt);
                xmlWriter.WriteElementString("MarketDiscountAmt", _1099INT_Detail.e1099INT_DetailMarketDiscountAmt);
                xmlWriter.WriteElementString("BondPremiumAmt", _1099INT_Detail.e1099INT_DetailBondPremiumAmt);
                xmlWriter.WriteElementString("TreasuryObligBondPremiumAmt", _1099INT_Detail.e1099INT_DetailTreasuryObligBondPremiumAmt);
                xmlWriter.WriteElementString("TaxExemptBondPremiumAmt", _1099INT_Detail.e1099INT_DetailTaxExemptBondPremiumAmt);
            // The state list here is e1099INT_DetailState; when it is null, no state elements are
            // written.
            if (_1099INT_Detail.e1099INT_DetailState != null)
            {
                for (int i = 0, il = _1099INT_Detail.e1099INT_DetailState.Count; i < il; i++)
                {
                    xmlWriter.WriteStartElement("StateTaxInfo");
                        xmlWriter.WriteElementString("StateCd", _1099INT_Detail.e1099INT_DetailState[i].DetailStateAbbreviationCd);
                        xmlWriter.WriteStartElement("State");
                            xmlWriter.WriteElementString("StateIdNum", _1099INT_Detail.e1099INT_DetailState[i].DetailStateidNum);
                            xmlWriter.WriteElementString("StateTaxWithheldAmt", _1099INT_Detail.e1099INT_DetailState[i].DetailStateTaxWithheldAmt);
                        xmlWriter.WriteEndElement(); //End Statesss
                    xmlWriter.WriteEndElement();
                }
            }
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes IRS1099KTotalsGrp with the federal withholding, gross, card-not-present and cash
        /// tip totals plus one total per month, then the per-state State elements.
        /// </summary>
        private void Compose1099KTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            PaymentCard1099Data _1099K_TotalGrp = _1099k.Process1099KTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099KTotalsGrp");
                xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099K_TotalGrp.e1099K_TotalFederalIncomeTaxWithheldAmt);
                xmlWriter.WriteElementString("TotalGrossAmt", _1099K_TotalGrp.e1099K_TotalGrossAmt);
                xmlWriter.WriteElementString("TotalCardNotPresentTransAmt", _1099K_TotalGrp.e1099K_TotalCardNotPresentTransAmt);
                xmlWriter.WriteElementString("TotalCashTipsAmt", _1099K_TotalGrp.e1099K_TotalCashTipsAmt);
                xmlWriter.WriteElementString("TotalJanuaryAmt", _1099K_TotalGrp.e1099K_TotalJanuaryAmt);
                xmlWriter.WriteElementString("TotalFebruaryAmt", _1099K_TotalGrp.e1099K_TotalFebruaryAmt);
                xmlWriter.WriteElementString("TotalMarchAmt", _1099K_TotalGrp.e1099K_TotalMarchAmt);
                xmlWriter.WriteElementString("TotalAprilAmt", _1099K_TotalGrp.e1099K_TotalAprilAmt);
                xmlWriter.WriteElementString("TotalMayAmt", _1099K_TotalGrp.e1099K_TotalMayAmt);
                xmlWriter.WriteElementString("TotalJuneAmt", _1099K_TotalGrp.e1099K_TotalJuneAmt);
                xmlWriter.WriteElementString("TotalJulyAmt", _1099K_TotalGrp.e1099K_TotalJulyAmt);
                xmlWriter.WriteElementString("TotalAugustAmt", _1099K_TotalGrp.e1099K_TotalAugustAmt);
                xmlWriter.WriteElementString("TotalSeptemberAmt", _1099K_TotalGrp.e1099K_TotalSeptemberAmt);
                xmlWriter.WriteElementString("TotalOctoberAmt", _1099K_TotalGrp.e1099K_TotalOctoberAmt);
                xmlWriter.WriteElementString("TotalNovemberAmt", _1099K_TotalGrp.e1099K_TotalNovemberAmt);
                xmlWriter.WriteElementString("TotalDecemberAmt", _1099K_TotalGrp.e1099K_TotalDecemberAmt);
            xmlWriter.WriteEndElement();

            // Each State repeats every group total, including all twelve monthly amounts,
            // alongside the state's code, form count and state tax.
            if (_1099K_TotalGrp.e1099K_StateTotalList != null)
            {
                foreach (PaymentCardStateData states in _1099K_TotalGrp.e1099K_StateTotalList)
                    {
                    xmlWriter.WriteStartElement("State");
                        xmlWriter.WriteElementString("StateAbbreviationCd", states.e1099K_StateTotalStateAbbreviationCd1);
                        xmlWriter.WriteElementString("TotalReportedRcpntFormCnt", states.e1099K_StateTotalReportedRcpntFormCnt);
                        xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099K_TotalGrp.e1099K_TotalFederalIncomeTaxWithheldAmt);
                        xmlWriter.WriteElementString("TotalStateTaxWithheldAmt", states.e1099K_StateTotalStateTaxWithheldAmt);

                        xmlWriter.WriteElementString("TotalGrossAmt", _1099K_TotalGrp.e1099K_TotalGrossAmt);
                        xmlWriter.WriteElementString("TotalCardNotPresentTransAmt", _1099K_TotalGrp.e1099K_TotalCardNotPresentTransAmt);
                        xmlWriter.WriteElementString("TotalCashTipsAmt", _1099K_TotalGrp.e1099K_TotalCashTipsAmt);
                        xmlWriter.WriteElementString("TotalJanuaryAmt", _1099K_TotalGrp.e1099K_TotalJanuaryAmt);
                        xmlWriter.WriteElementString("TotalFebruaryAmt", _1099K_TotalGrp.e1099K_TotalFebruaryAmt);
                        xmlWriter.WriteElementString("TotalMarchAmt", _1099K_TotalGrp.e1099K_TotalMarchAmt);
                        xmlWriter.WriteElementString("TotalAprilAmt", _1099K_TotalGrp.e1099K_TotalAprilAmt);
                        xmlWriter.WriteElementString("TotalMayAmt", _1099K_TotalGrp.e1099K_TotalMayAmt);
                        xmlWriter.WriteElementString("TotalJuneAmt", _1099K_TotalGrp.e1099K_TotalJuneAmt);
                        xmlWriter.WriteElementString("TotalJulyAmt", _1099K_TotalGrp.e1099K_TotalJulyAmt);
                        xmlWriter.WriteElementString("TotalAugustAmt", _1099K_TotalGrp.e1099K_TotalAugustAmt);
                        xmlWriter.WriteElementString("TotalSeptemberAmt", _1099K_TotalGrp.e1099K_TotalSeptemberAmt);
                        xmlWriter.WriteElementString("TotalOctoberAmt", _1099K_TotalGrp.e1099K_TotalOctoberAmt);
                        xmlWriter.WriteElementString("TotalNovemberAmt", _1099K_TotalGrp.e1099K_TotalNovemberAmt);
                        xmlWriter.WriteElementString("TotalDecemberAmt", _1099K_TotalGrp.e1099K_TotalDecemberAmt);
                    xmlWriter.WriteEndElement();
                    }
                }
        }

        /// <summary>
        /// Writes one IRS1099K record: four indicators, optional filer-contact and occupation
        /// fields, the amounts, twelve monthly amounts and the state entries.
        /// </summary>
        private void Compose1099KDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            GenericFormData _1099_GenericData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            PaymentCard1099Data _1099K_Detail = _1099k.Process1099KDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099K");
                ComposeGeneralFrmDetails(ref xmlWriter, _1099_GenericData);

                //Specific Details
                xmlWriter.WriteElementString("PSEInd", _1099K_Detail.e1099K_DetailPSEInd);
                xmlWriter.WriteElementString("EPFOrOtherThirdPartyInd", _1099K_Detail.e1099K_DetailEPFOrOtherThirdPartyInd);
                xmlWriter.WriteElementString("PaymentCardInd", _1099K_Detail.e1099K_DetailPaymentCardInd);
                xmlWriter.WriteElementString("ThirdPartyNetworkInd", _1099K_Detail.e1099K_DetailThirdPartyNetworkInd);
                // PSE name and phone are each written only when non-empty, independently of one
                // another.
                if (!String.IsNullOrEmpty(_1099K_Detail.e1099K_DetailPSENm))
                {
                    xmlWriter.WriteElementString("PSENm", _1099K_Detail.e1099K_DetailPSENm);
                }
                if (!String.IsNullOrEmpty(_1099K_Detail.e1099K_DetailPSEPhoneNum))
                {
                    xmlWriter.WriteElementString("PSEPhoneNum", _1099K_Detail.e1099K_DetailPSEPhoneNum);
                }
                // Here the second TIN notice indicator comes after the PSE fields, whereas the B
                // and INT records open with it.
                xmlWriter.WriteElementString("SecondTINNoticeInd", _1099K_Detail.e1099K_DetailSecondTINNoticeInd);

                xmlWriter.WriteElementString("GrossAmt", _1099K_Detail.e1099K_DetailGrossAmt);
                xmlWriter.WriteElementString("CardNotPresentTransAmt", _1099K_Detail.e1099K_DetailCardNotPresentTransAmt);
                xmlWriter.WriteElementString("CashTipsAmt", _1099K_Detail.e1099K_DetailCashTipsAmt);
                // Each of the two occupation codes, the merchant code and the transaction count is
                // skipped when null or empty.
                if (!String.IsNullOrEmpty(_1099K_Detail.e1099K_DetailTreasuryTippedOccupationCd1))
                {
                    xmlWriter.WriteElementString("TreasuryTippedOccupationCd1", _1099K_Detail.e1099K_DetailTreasuryTippedOccupationCd1);
                }
                if (!String.IsNullOrEmpty(_1099K_Detail.e1099K_DetailTreasuryTippedOccupationCd2))
                {
                    xmlWriter.WriteElementString("TreasuryTippedOccupationCd2", _1099K_Detail.e1099K_DetailTreasuryTippedOccupationCd2);
                }
                if (!String.IsNullOrEmpty(_1099K_Detail.e1099K_DetailMerchantCategoryCd))
                {
                    xmlWriter.WriteElementString("MerchantCategoryCd", _1099K_Detail.e1099K_DetailMerchantCategoryCd);
                }
                if (!String.IsNullOrEmpty(_1099K_Detail.e1099K_DetailPaymentTransactionCnt))
                {
                    xmlWriter.WriteElementString("PaymentTransactionCnt", _1099K_Detail.e1099K_DetailPaymentTransactionCnt);
                }
                xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099K_Detail.e1099K_DetailFederalIncomeTaxWithheldAmt);

                // Monthly amounts are written from January to December, and each one is always
                // present.
                xmlWriter.WriteElementString("JanuaryAmt", _1099K_Detail.e1099K_DetailJanuaryAmt);
                xmlWriter.WriteElementString("FebruaryAmt", _1099K_Detail.e1099K_DetailFebruaryAmt);
                xmlWriter.WriteElementString("MarchAmt", _1099K_Detail.e1099K_DetailMarchAmt);
                xmlWriter.WriteElementString("AprilAmt", _1099K_Detail.e1099K_DetailAprilAmt);
                xmlWriter.WriteElementString("MayAmt", _1099K_Detail.e1099K_DetailMayAmt);
                xmlWriter.WriteElementString("JuneAmt", _1099K_Detail.e1099K_DetailJuneAmt);
                xmlWriter.WriteElementString("JulyAmt", _1099K_Detail.e1099K_DetailJulyAmt);
                xmlWriter.WriteElementString("AugustAmt", _1099K_Detail.e1099K_DetailAugustAmt);
                xmlWriter.WriteElementString("SeptemberAmt", _1099K_Detail.e1099K_DetailSeptemberAmt);
                xmlWriter.WriteElementString("OctoberAmt", _1099K_Detail.e1099K_DetailOctoberAmt);
                xmlWriter.WriteElementString("NovemberAmt", _1099K_Detail.e1099K_DetailNovemberAmt);
                xmlWriter.WriteElementString("DecemberAmt", _1099K_Detail.e1099K_DetailDecemberAmt);

                // State entries are read from e1099K_StateDetailList.
                if (_1099K_Detail.e1099K_StateDetailList != null)
                {
                    for (int i = 0, il = _1099K_Detail.e1099K_StateDetailList.Count; i < il; i++)
                    {
                        xmlWriter.WriteStartElement("StateTaxInfo");
                            xmlWriter.WriteElementString("StateCd", _1099K_Detail.e1099K_StateDetailList[i].DetailStateAbbreviationCd);
                            xmlWriter.WriteStartElement("State");
                                xmlWriter.WriteElementString("StateIdNum", _1099K_Detail.e1099K_StateDetailList[i].DetailStateidNum);
                                xmlWriter.WriteElementString("StateTaxWithheldAmt", _1099K_Detail.e1099K_StateDetailList[i].DetailStateTaxWithheldAmt);
                            xmlWriter.WriteEndElement(); //End Statesss
                        xmlWriter.WriteEndElement();
                    }
                }
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes IRS1099MISCTotalsGrp and the per-state State elements.
        /// </summary>
        private void Compose1099MISCTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            _1099MISCdata _1099M_TotalGrp = _1099misc.Process1099MISCTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099MISCTotalsGrp");
                xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099M_TotalGrp.e1099MISC_TotalFederalIncomeTaxWithheldAmt);
                xmlWriter.WriteElementString("TotalCashTipsAmt", _1099M_TotalGrp.e1099MISC_TotalCashTipsAmt);
                xmlWriter.WriteElementString("TotalRentAmt", _1099M_TotalGrp.e1099MISC_TotalRentAmt);
                xmlWriter.WriteElementString("TotalRoyaltyAmt", _1099M_TotalGrp.e1099MISC_TotalRoyaltyAmt);
                xmlWriter.WriteElementString("TotalOtherIncomeAmt", _1099M_TotalGrp.e1099MISC_TotalOtherIncomeAmt);
                xmlWriter.WriteElementString("TotalFishingBoatProceedsAmt", _1099M_TotalGrp.e1099MISC_TotalFishingBoatProceedsAmt);
                xmlWriter.WriteElementString("TotalMedicalHealthCarePaymentsAmt", _1099M_TotalGrp.e1099MISC_TotalMedicalHealthCarePaymentsAmt);
                xmlWriter.WriteElementString("TotalSubstitutePaymentsAmt", _1099M_TotalGrp.e1099MISC_TotalSubstitutePaymentsAmt);
                xmlWriter.WriteElementString("TotalCropInsuranceProceedsAmt", _1099M_TotalGrp.e1099MISC_TotalCropInsuranceProceedsAmt);
                xmlWriter.WriteElementString("TotalAttorneyGrossProceedsPaidAmt", _1099M_TotalGrp.e1099MISC_TotalAttorneyGrossProceedsPaidAmt);
                xmlWriter.WriteElementString("TotalFishPurchasedForResaleAmt", _1099M_TotalGrp.e1099MISC_TotalFishPurchasedForResaleAmt);
                xmlWriter.WriteElementString("TotalSection409ADeferralsAmt", _1099M_TotalGrp.e1099MISC_TotalSection409ADeferralsAmt);
                xmlWriter.WriteElementString("TotalOvertimeCompensationAmt", _1099M_TotalGrp.e1099MISC_TotalOvertimeCompensationAmt);
                xmlWriter.WriteElementString("TotalNonqlfyDeferredCompensationAmt", _1099M_TotalGrp.e1099MISC_TotalNonqlfyDeferredCompensationAmt);
            xmlWriter.WriteEndElement();

            if (_1099M_TotalGrp.e1099MISC_StateTotalList != null)
            {
                foreach (_1099MISCStateData states in _1099M_TotalGrp.e1099MISC_StateTotalList)
                    {
                    xmlWriter.WriteStartElement("State");
                        xmlWriter.WriteElementString("StateAbbreviationCd", states.e1099MISC_StateTotalStateAbbreviationCd1);
                        xmlWriter.WriteElementString("TotalReportedRcpntFormCnt", states.e1099MISC_StateTotalTotalReportedRcpntFormCnt);
                        xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099M_TotalGrp.e1099MISC_TotalFederalIncomeTaxWithheldAmt);
                        xmlWriter.WriteElementString("TotalStateTaxWithheldAmt", states.e1099MISC_StateTotalStateTaxWithheldAmt);
                            
                        xmlWriter.WriteElementString("TotalRentAmt", _1099M_TotalGrp.e1099MISC_TotalRentAmt);
                        xmlWriter.WriteElementString("TotalRoyaltyAmt", _1099M_TotalGrp.e1099MISC_TotalRoyaltyAmt);
                        xmlWriter.WriteElementString("TotalOtherIncomeAmt", _1099M_TotalGrp.e1099MISC_TotalOtherIncomeAmt);
                        xmlWriter.WriteElementString("TotalFishingBoatProceedsAmt", _1099M_TotalGrp.e1099MISC_TotalFishingBoatProceedsAmt);
                        xmlWriter.WriteElementString("TotalMedicalHealthCarePaymentsAmt", _1099M_TotalGrp.e1099MISC_TotalMedicalHealthCarePaymentsAmt);
                        xmlWriter.WriteElementString("TotalSubstitutePaymentsAmt", _1099M_TotalGrp.e1099MISC_TotalSubstitutePaymentsAmt);
                        xmlWriter.WriteElementString("TotalCropInsuranceProceedsAmt", _1099M_TotalGrp.e1099MISC_TotalCropInsuranceProceedsAmt);
                        xmlWriter.WriteElementString("TotalAttorneyGrossProceedsPaidAmt", _1099M_TotalGrp.e1099MISC_TotalAttorneyGrossProceedsPaidAmt);
                        xmlWriter.WriteElementString("TotalFishPurchasedForResaleAmt", _1099M_TotalGrp.e1099MISC_TotalFishPurchasedForResaleAmt);
                        xmlWriter.WriteElementString("TotalSection409ADeferralsAmt", _1099M_TotalGrp.e1099MISC_TotalSection409ADeferralsAmt);
                        // In the State elements the cash tips total comes after the section 409A
                        // total, whereas the totals group writes it second.
                        xmlWriter.WriteElementString("TotalCashTipsAmt", _1099M_TotalGrp.e1099MISC_TotalCashTipsAmt);
                        xmlWriter.WriteElementString("TotalOvertimeCompensationAmt", _1099M_TotalGrp.e1099MISC_TotalOvertimeCompensationAmt);
                        xmlWriter.WriteElementString("TotalNonqlfyDeferredCompensationAmt", _1099M_TotalGrp.e1099MISC_TotalNonqlfyDeferredCompensationAmt);
                    xmlWriter.WriteEndElement();
                    }
                }
        }

        /// <summary>
        /// Writes one IRS1099MISC record. Unlike the A through K writers, it fetches the form data
        /// before the generic data, so the two processor calls receive m_err in that order.
        /// </summary>
        private void Compose1099MISCDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            _1099MISCdata _1099MISC_Detail = _1099misc.Process1099MISCDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);
            GenericFormData _1099_GenericData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);
            xmlWriter.WriteStartElement("IRS1099MISC");

                ComposeGeneralFrmDetails(ref xmlWriter, _1099_GenericData);

                //Specific Details
                xmlWriter.WriteElementString("SecondTINNoticeInd", _1099MISC_Detail.e1099MISC_DetailSecondTINNoticeInd);
                xmlWriter.WriteElementString("FATCAFilingRequirementInd", _1099MISC_Detail.e1099MISC_DetailFATCAFilingRequirementInd);

                xmlWriter.WriteElementString("RentAmt", _1099MISC_Detail.e1099MISC_DetailRentAmt);
                xmlWriter.WriteElementString("RoyaltyAmt", _1099MISC_Detail.e1099MISC_DetailRoyaltyAmt);
                xmlWriter.WriteElementString("OtherIncomeAmt", _1099MISC_Detail.e1099MISC_DetailOtherIncomeAmt);
                xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099MISC_Detail.e1099MISC_DetailFederalIncomeTaxWithheldAmt);
                xmlWriter.WriteElementString("FishingBoatProceedsAmt", _1099MISC_Detail.e1099MISC_DetailFishingBoatProceedsAmt);
                xmlWriter.WriteElementString("MedicalHealthCarePaymentsAmt", _1099MISC_Detail.e1099MISC_DetailMedicalHealthCarePaymentsAmt);
                xmlWriter.WriteElementString("DirectSaleAboveThresholdInd", _1099MISC_Detail.e1099MISC_DetailDirectSaleAboveThresholdInd);
                xmlWriter.WriteElementString("SubstitutePaymentsAmt", _1099MISC_Detail.e1099MISC_DetailSubstitutePaymentsAmt);
                xmlWriter.WriteElementString("CropInsuranceProceedsAmt", _1099MISC_Detail.e1099MISC_DetailCropInsuranceProceedsAmt);
                xmlWriter.WriteElementString("AttorneyGrossProceedsPaidAmt", _1099MISC_Detail.e1099MISC_DetailAttorneyGrossProceedsPaidAmt);
                xmlWriter.WriteElementString("FishPurchasedForResaleAmt", _1099MISC_Detail.e1099MISC_DetailFishPurchasedForResaleAmt);
                xmlWriter.WriteElementString("Section409ADeferralsAmt", _1099MISC_Detail.e1099MISC_DetailSection409ADeferralsAmt);
                // Cash tips and both occupation codes follow the section 409A amount; the codes
                // appear only when non-empty.
                xmlWriter.WriteElementString("CashTipsAmt", _1099MISC_Detail.e1099MISC_DetailCashTipsAmt);

                if (!String.IsNullOrEmpty(_1099MISC_Detail.e1099MISC_DetailTreasuryTippedOccupationCd1))
                {
                    xmlWriter.WriteElementString("TreasuryTippedOccupationCd1", _1099MISC_Detail.e1099MISC_DetailTreasuryTippedOccupationCd1);
                }
                if (!String.IsNullOrEmpty(_1099MISC_Detail.e1099MISC_DetailTreasuryTippedOccupationCd2))
                {
                    xmlWriter.WriteElementString("TreasuryTippedOccupationCd2", _1099MISC_Detail.e1099MISC_DetailTreasuryTippedOccupationCd2);
                }
                xmlWriter.WriteElementString("OvertimeCompensationAmt", _1099MISC_Detail.e1099MISC_DetailOvertimeCompensationAmt);
                xmlWriter.WriteElementString("NonqlfyDeferredCompensationAmt", _1099MISC_Detail.e1099MISC_DetailNonqlfyDeferredCompensationAmt);
                // A null state list writes no StateTaxInfo elements.
                if (_1099MISC_Detail.e1099MISC_StateDetailsList != null)
                {
                    for (int i = 0, il = _1099MISC_Detail.e1099MISC_StateDetailsList.Count; i < il; i++)
                    {
                        xmlWriter.WriteStartElement("StateTaxInfo");
                            xmlWriter.WriteElementString("StateCd", _1099MISC_Detail.e1099MISC_StateDetailsList[i].DetailStateAbbreviationCd);
                            xmlWriter.WriteStartElement("State");
                                xmlWriter.WriteElementString("StateIdNum", _1099MISC_Detail.e1099MISC_StateDetailsList[i].DetailStateidNum);
                                xmlWriter.WriteElementString("StateTaxWithheldAmt", _1099MISC_Detail.e1099MISC_StateDetailsList[i].DetailStateTaxWithheldAmt);
                                // MISC and NEC are the only writers that add StateIncomeAmt inside
                                // State.
                                xmlWriter.WriteElementString("StateIncomeAmt", _1099MISC_Detail.e1099MISC_StateDetailsList[i].DetailStateIncomeAmt);
                            xmlWriter.WriteEndElement(); //End Statesss
                        xmlWriter.WriteEndElement();
                    }
                }
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the five 1099-NEC totals and the per-state State elements, each State repeating
        /// those totals.
        /// </summary>
        private void Compose1099NECTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            _1099NECdata _1099NEC_TotalGrp = _1099nec.Process1099NECTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099NECTotalsGrp");
                xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099NEC_TotalGrp.e1099NEC_TotalFederalIncomeTaxWithheldAmt);
                xmlWriter.WriteElementString("TotalNonemployeeCompensationAmt", _1099NEC_TotalGrp.e1099NEC_TotalNonemployeeCompensationAmt);
                xmlWriter.WriteElementString("TotalCashTipsAmt", _1099NEC_TotalGrp.e1099NEC_TotalCashTipsAmt);
                xmlWriter.WriteElementString("TotalOvertimeCompensationAmt", _1099NEC_TotalGrp.e1099NEC_TotalOvertimeCompensationAmt);
                xmlWriter.WriteElementString("TotalExcessParachutePaymentAmt", _1099NEC_TotalGrp.e1099NEC_TotalExcessParachutePaymentAmt);
            xmlWriter.WriteEndElement();

            if (_1099NEC_TotalGrp.e1099NEC_TotalState != null)
            {
                foreach (_1099NECStateData states in _1099NEC_TotalGrp.e1099NEC_TotalState)
                    {
                    xmlWriter.WriteStartElement("State");
                        xmlWriter.WriteElementString("StateAbbreviationCd", states.e1099NEC_StateTotalStateAbbreviationCd);
                        xmlWriter.WriteElementString("TotalReportedRcpntFormCnt", states.e1099NEC_StateTotalTotalReportedRcpntFormCnt);
                        xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099NEC_TotalGrp.e1099NEC_TotalFederalIncomeTaxWithheldAmt);
                        xmlWriter.WriteElementString("TotalStateTaxWithheldAmt", states.e1099NEC_StateTotalStateTaxWithheldAmt);
                            
                        xmlWriter.WriteElementString("TotalNonemployeeCompensationAmt", _1099NEC_TotalGrp.e1099NEC_TotalNonemployeeCompensationAmt);
                        xmlWriter.WriteElementString("TotalCashTipsAmt", _1099NEC_TotalGrp.e1099NEC_TotalCashTipsAmt);
                        xmlWriter.WriteElementString("TotalOvertimeCompensationAmt", _1099NEC_TotalGrp.e1099NEC_TotalOvertimeCompensationAmt);
                        xmlWriter.WriteElementString("TotalExcessParachutePaymentAmt", _1099NEC_TotalGrp.e1099NEC_TotalExcessParachutePaymentAmt);
                    xmlWriter.WriteEndElement();
                    }
            }
        }

        /// <summary>
        /// Writes one IRS1099NEC record: the second-notice indicator, compensation, tips with
        /// optional occupation codes, then state entries carrying income as well as withholding.
        /// </summary>
        private void Compose1099NECDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            // The form data is fetched before the generic data; both receive m_err by reference.
            _1099NECdata _1099NEC_Detail = _1099nec.Process1099NECDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);
            GenericFormData _1099_GenericData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);
            xmlWriter.WriteStartElement("IRS1099NEC");

                ComposeGeneralFrmDetails(ref xmlWriter, _1099_GenericData);

                //Specific Details
                xmlWriter.WriteElementString("SecondTINNoticeInd", _1099NEC_Detail.e1099NEC_DetailSecondTINNoticeInd);
                xmlWriter.WriteElementString("NonemployeeCompensationAmt", _1099NEC_Detail.e1099NEC_DetailNonemployeeCompensationAmt);
                xmlWriter.WriteElementString("CashTipsAmt", _1099NEC_Detail.e1099NEC_DetailCashTipsAmt);
                if (!String.IsNullOrEmpty(_1099NEC_Detail.e1099NEC_DetailTreasuryTippedOccupationCd1))
                {
                    xmlWriter.WriteElementString("TreasuryTippedOccupationCd1", _1099NEC_Detail.e1099NEC_DetailTreasuryTippedOccupationCd1);
                }
                if (!String.IsNullOrEmpty(_1099NEC_Detail.e1099NEC_DetailTreasuryTippedOccupationCd2))
                {
                    xmlWriter.WriteElementString("TreasuryTippedOccupationCd2", _1099NEC_Detail.e1099NEC_DetailTreasuryTippedOccupationCd2);
                }
                xmlWriter.WriteElementString("OvertimeCompensationAmt", _1099NEC_Detail.e1099NEC_DetailOvertimeCompensationAmt);
                xmlWriter.WriteElementString("DirectSaleAboveThresholdInd", _1099NEC_Detail.e1099NEC_DetailDirectSaleAboveThresholdInd);
                xmlWriter.WriteElementString("ExcessParachutePaymentAmt", _1099NEC_Detail.e1099NEC_DetailExcessParachutePaymentAmt);
                xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099NEC_Detail.e1099NEC_DetailFederalIncomeTaxWithheldAmt);
                if (_1099NEC_Detail.e1099NEC_StateDetailsList != null)
                {
                    for (int i = 0, il = _1099NEC_Detail.e1099NEC_StateDetailsList.Count; i < il; i++)
                    {
                        xmlWriter.WriteStartElement("StateTaxInfo");
                        xmlWriter.WriteElementString("StateCd", _1099NEC_Detail.e1099NEC_StateDetailsList[i].DetailStateAbbreviationCd);
                        xmlWriter.WriteStartElement("State");
                        xmlWriter.WriteElementString("StateIdNum", _1099NEC_Detail.e1099NEC_StateDetailsList[i].DetailStateidNum);
                        xmlWriter.WriteElementString("StateTaxWithheldAmt", _1099NEC_Detail.e1099NEC_StateDetailsList[i].DetailStateTaxWithheldAmt);
                        xmlWriter.WriteElementString("StateIncomeAmt", _1099NEC_Detail.e1099NEC_StateDetailsList[i].DetailStateIncomeAmt);
                        xmlWriter.WriteEndElement(); //End Statesss
                        xmlWriter.WriteEndElement();
                    }
                }
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes IRS1099OIDTotalsGrp and the per-state State elements.
        /// </summary>
        private void Compose1099OIDTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            _1099OIDdata _1099OID_TotalGrp = _1099oid.Process1099OIDTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099OIDTotalsGrp");
                xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099OID_TotalGrp.e1099OID_TotalFederalIncomeTaxWithheldAmt);
                xmlWriter.WriteElementString("TotalOriginalIssueDiscountAmt", _1099OID_TotalGrp.e1099OID_TotalOriginalIssueDiscountAmt);
                xmlWriter.WriteElementString("TotalOtherPeriodicInterestAmt", _1099OID_TotalGrp.e1099OID_TotalOtherPeriodicInterestAmt);
                xmlWriter.WriteElementString("TotalEarlyWithdrawalPenaltyAmt", _1099OID_TotalGrp.e1099OID_TotalEarlyWithdrawalPenaltyAmt);
                xmlWriter.WriteElementString("TotalMarketDiscountAmt", _1099OID_TotalGrp.e1099OID_TotalMarketDiscountAmt);
                xmlWriter.WriteElementString("TotalAcquisitionPremiumAmt", _1099OID_TotalGrp.e1099OID_TotalAcquisitionPremiumAmt);
                xmlWriter.WriteElementString("TotalTreasuryObligationOIDAmt", _1099OID_TotalGrp.e1099OID_TotalTreasuryObligationOIDAmt);
                xmlWriter.WriteElementString("TotalInvestmentExpenseAmt", _1099OID_TotalGrp.e1099OID_TotalInvestmentExpenseAmt);
                xmlWriter.WriteElementString("TotalBondPremiumAmt", _1099OID_TotalGrp.e1099OID_TotalBondPremiumAmt);
                xmlWriter.WriteElementString("TotalTaxExemptOIDAmt", _1099OID_TotalGrp.e1099OID_TotalTaxExemptOIDAmt);
            xmlWriter.WriteEndElement();

            if (_1099OID_TotalGrp.e1099OID_StateTotalList != null)
            {
                foreach (_1099OIDStateData states in _1099OID_TotalGrp.e1099OID_StateTotalList)
                    {
                    xmlWriter.WriteStartElement("State");
                        xmlWriter.WriteElementString("StateAbbreviationCd", states.e1099OID_StateTotalStateAbbreviationCd);
                        xmlWriter.WriteElementString("TotalReportedRcpntFormCnt", states.e1099OID_StateTotalTotalReportedRcpntFormCnt);
                        xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099OID_TotalGrp.e1099OID_TotalFederalIncomeTaxWithheldAmt);
                        xmlWriter.WriteElementString("TotalStateTaxWithheldAmt", states.e1099OID_StateTotalStateTaxWithheldAmt);

                        xmlWriter.WriteElementString("TotalOriginalIssueDiscountAmt", _1099OID_TotalGrp.e1099OID_TotalOriginalIssueDiscountAmt);
                        xmlWriter.WriteElementString("TotalOtherPeriodicInterestAmt", _1099OID_TotalGrp.e1099OID_TotalOtherPeriodicInterestAmt);
                        xmlWriter.WriteElementString("TotalEarlyWithdrawalPenaltyAmt", _1099OID_TotalGrp.e1099OID_TotalEarlyWithdrawalPenaltyAmt);
                        xmlWriter.WriteElementString("TotalMarketDiscountAmt", _1099OID_TotalGrp.e1099OID_TotalMarketDiscountAmt);
                        xmlWriter.WriteElementString("TotalAcquisitionPremiumAmt", _1099OID_TotalGrp.e1099OID_TotalAcquisitionPremiumAmt);
                        xmlWriter.WriteElementString("TotalTreasuryObligationOIDAmt", _1099OID_TotalGrp.e1099OID_TotalTreasuryObligationOIDAmt);
                        xmlWriter.WriteElementString("TotalInvestmentExpenseAmt", _1099OID_TotalGrp.e1099OID_TotalInvestmentExpenseAmt);
                        xmlWriter.WriteElementString("TotalBondPremiumAmt", _1099OID_TotalGrp.e1099OID_TotalBondPremiumAmt);
                        xmlWriter.WriteElementString("TotalTaxExemptOIDAmt", _1099OID_TotalGrp.e1099OID_TotalTaxExemptOIDAmt);
                    xmlWriter.WriteEndElement();
                    }
                }
        }

        /// <summary>
        /// Writes one IRS1099OID record; the CUSIP or obligation description is the only optional
        /// field among the form-specific values.
        /// </summary>
        private void Compose1099OIDDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            _1099OIDdata _1099OID_Detail = _1099oid.Process1099OIDDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            GenericFormData _1099_GenericData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("IRS1099OID");
                ComposeGeneralFrmDetails(ref xmlWriter, _1099_GenericData);

                //Specific Details
                xmlWriter.WriteElementString("SecondTINNoticeInd", _1099OID_Detail.e1099OID_DetailSecondTINNoticeInd);
                xmlWriter.WriteElementString("FATCAFilingRequirementInd", _1099OID_Detail.e1099OID_DetailFATCAFilingRequirementInd);
                xmlWriter.WriteElementString("OriginalIssueDiscountAmt", _1099OID_Detail.e1099OID_DetailOriginalIssueDiscountAmt);
                xmlWriter.WriteElementString("OtherPeriodicInterestAmt", _1099OID_Detail.e1099OID_DetailOtherPeriodicInterestAmt);
                xmlWriter.WriteElementString("EarlyWithdrawalPenaltyAmt", _1099OID_Detail.e1099OID_DetailEarlyWithdrawalPenaltyAmt);
                xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099OID_Detail.e1099OID_DetailFederalIncomeTaxWithheldAmt);
                xmlWriter.WriteElementString("MarketDiscountAmt", _1099OID_Detail.e1099OID_DetailMarketDiscountAmt);
                xmlWriter.WriteElementString("AcquisitionPremiumAmt", _1099OID_Detail.e1099OID_DetailAcquisitionPremiumAmt);
                if (!String.IsNullOrEmpty(_1099OID_Detail.e1099OID_DetailCUSIPNumberOrObligationDesc))
                {
                    xmlWriter.WriteElementString("CUSIPNumberOrObligationDesc", _1099OID_Detail.e1099OID_DetailCUSIPNumberOrObligationDesc);
                }
                xmlWriter.WriteElementString("TreasuryObligationOIDAmt", _1099OID_Detail.e1099OID_DetailTreasuryObligationOIDAmt);
                xmlWriter.WriteElementString("InvestmentExpenseAmt", _1099OID_Detail.e1099OID_DetailInvestmentExpenseAmt);
                xmlWriter.WriteElementString("BondPremiumAmt", _1099OID_Detail.e1099OID_DetailBondPremiumAmt);
                xmlWriter.WriteElementString("TaxExemptOIDAmt", _1099OID_Detail.e1099OID_DetailTaxExemptOIDAmt);

                if (_1099OID_Detail.e1099OID_StateDetailsList != null)
                {
                    for (int i = 0, il = _1099OID_Detail.e1099OID_StateDetailsList.Count; i < il; i++)
                    {
                        xmlWriter.WriteStartElement("StateTaxInfo");
                            xmlWriter.WriteElementString("StateCd", _1099OID_Detail.e1099OID_StateDetailsList[i].DetailStateAbbreviationCd);
                            xmlWriter.WriteStartElement("State");
                                xmlWriter.WriteElementString("StateIdNum", _1099OID_Detail.e1099OID_StateDetailsList[i].DetailStateidNum);
                                xmlWriter.WriteElementString("StateTaxWithheldAmt", _1099OID_Detail.e1099OID_StateDetailsList[i].DetailStateTaxWithheldAmt);
                            xmlWriter.WriteEndElement(); //End Statesss
                        xmlWriter.WriteEndElement();
                    }
                }
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the three 1099-Q totals; no state data is written for this form.
        /// </summary>
        private void Compose1099QTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099QData _1099Q_TotalGrp = _1099q.Process1099QTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099QTotalsGrp");
                xmlWriter.WriteElementString("TotalGrossDistributionAmt", _1099Q_TotalGrp.e1099Q_TotalGrossDistributionAmt);
                xmlWriter.WriteElementString("TotalEarningsAmt", _1099Q_TotalGrp.e1099Q_TotalEarningsAmt);
                xmlWriter.WriteElementString("TotalBasisAmt", _1099Q_TotalGrp.e1099Q_TotalBasisAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes one IRS1099Q record, with every specific field written unconditionally.
        /// </summary>
        private void Compose1099QDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099QData _1099Q_Detail = _1099q.Process1099QDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            GenericFormData _1099_GenericData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("IRS1099Q");
                ComposeGeneralFrmDetails(ref xmlWriter, _1099_GenericData);

                //Specific Details
                xmlWriter.WriteElementString("GrossDistributionAmt", _1099Q_Detail.e1099Q_DetailGrossDistributionAmt);
                xmlWriter.WriteElementString("EarningsAmt", _1099Q_Detail.e1099Q_EarningsAmt);
                xmlWriter.WriteElementString("BasisAmt", _1099Q_Detail.e1099Q_DetailBasisAmt);
                // Six indicators follow the three amounts, in a fixed order.
                xmlWriter.WriteElementString("TrusteeToTrusteeTransferInd", _1099Q_Detail.e1099Q_DetailTrusteeToTrusteeTransferInd);
                xmlWriter.WriteElementString("QTPToRothIRATransferInd", _1099Q_Detail.e1099Q_DetailQTPToRothIRATransferInd);
                xmlWriter.WriteElementString("DistriFromPrivateQTPInd", _1099Q_Detail.e1099Q_DetailDistriFromPrivateQTPInd);
                xmlWriter.WriteElementString("DistriFromStateQTPInd", _1099Q_Detail.e1099Q_DetailDistriFromStateQTPInd);
                xmlWriter.WriteElementString("DistriFromCoverdellESAInd", _1099Q_Detail.e1099Q_DetailDistriFromCoverdellESAInd);
                xmlWriter.WriteElementString("NotDesignatedBeneficiaryInd", _1099Q_Detail.e1099Q_DetailNotDesignatedBeneficiaryInd);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes IRS1099RTotalsGrp and the per-state State elements. R is the only totals writer
        /// whose State elements also include a local tax total.
        /// </summary>
        private void Compose1099RTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099RRecord _1099R_TotalGrp = _1099r.Process1099RTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099RTotalsGrp");
                xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt",
                _1099R_TotalGrp.e1099R_TotalFederalIncomeTaxWithheldAmt);
                xmlWriter.WriteElementString("TotalGrossDistributionAmt",
                _1099R_TotalGrp.e1099R_TotalGrossDistributionAmt);
                xmlWriter.WriteElementString("TotalTaxableAmt",
                _1099R_TotalGrp.e1099R_TotalTaxableAmt);
                xmlWriter.WriteElementString("TotalCapitalGainAmt",
                _1099R_TotalGrp.e1099R_TotalCapitalGainAmt);
                xmlWriter.WriteElementString("TotalEmployeeContributionsAmt",
                _1099R_TotalGrp.e1099R_TotalEmployeeContributionsAmt);
                xmlWriter.WriteElementString("TotalNetUnrlzdSecuritiesApprcnAmt",
                        _1099R_TotalGrp.e1099R_TotalNetUnrlzdSecuritiesApprcnAmt);
                xmlWriter.WriteElementString("TotalExcessContributionsEarningsAmt",
                _1099R_TotalGrp.e1099R_TotalExcessContributionsEarningsAmt);
                xmlWriter.WriteElementString("TotalOtherDistributionAmt",
                _1099R_TotalGrp.e1099R_TotalOtherDistributionAmt);
                xmlWriter.WriteElementString("TotalTotalEmployeeContributionsAmt",
                _1099R_TotalGrp.e1099R_TotalTotalEmployeeContributionsAmt);
                xmlWriter.WriteElementString("TotalIRRAllocatedAmt", _1099R_TotalGrp.e1099R_TotalIRRAllocatedAmt);
            xmlWriter.WriteEndElement();

            if (_1099R_TotalGrp.e1099R_StateTotalList != null)
            {
                foreach (StateTotalRecord states in _1099R_TotalGrp.e1099R_StateTotalList)
                    {
                    xmlWriter.WriteStartElement("State");
                        xmlWriter.WriteElementString("StateAbbreviationCd", states.e1099R_StateTotalStateAbbreviationCd);
                        xmlWriter.WriteElementString("TotalReportedRcpntFormCnt", states.e1099R_StateTotalTotalReportedRcpntFormCnt);
                        xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt",
                        _1099R_TotalGrp.e1099R_TotalFederalIncomeTaxWithheldAmt);
                        xmlWriter.WriteElementString("TotalStateTaxWithheldAmt",
                        states.e1099R_StateTotalStateTaxWithheldAmt);
                        // The local withholding total comes from the state entry, as do the code,
                        // form count and state tax; the other amounts repeat the group totals.
                        xmlWriter.WriteElementString("TotalLocalTaxWithheldAmt",
                        states.e1099R_StateTotalLocalTaxWithheldAmt);
                        xmlWriter.WriteElementString("TotalGrossDistributionAmt",
                        _1099R_TotalGrp.e1099R_TotalGrossDistributionAmt);
                        xmlWriter.WriteElementString("TotalTaxableAmt",
                        _1099R_TotalGrp.e1099R_TotalTaxableAmt);
                        xmlWriter.WriteElementString("TotalCapitalGainAmt",
                        _1099R_TotalGrp.e1099R_TotalCapitalGainAmt);
                        xmlWriter.WriteElementString("TotalEmployeeContributionsAmt",
                        _1099R_TotalGrp.e1099R_TotalEmployeeContributionsAmt);
                        xmlWriter.WriteElementString("TotalNetUnrlzdSecuritiesApprcnAmt",
                        _1099R_TotalGrp.e1099R_TotalNetUnrlzdSecuritiesApprcnAmt);
                        xmlWriter.WriteElementString("TotalExcessContributionsEarningsAmt",
                        _1099R_TotalGrp.e1099R_TotalExcessContributionsEarningsAmt);
                        xmlWriter.WriteElementString("TotalOtherDistributionAmt",
                        _1099R_TotalGrp.e1099R_TotalOtherDistributionAmt);
                        xmlWriter.WriteElementString("TotalTotalEmployeeContributionsAmt",
                        _1099R_TotalGrp.e1099R_TotalTotalEmployeeContributionsAmt);
                        xmlWriter.WriteElementString("TotalIRRAllocatedAmt",
                        _1099R_TotalGrp.e1099R_TotalIRRAllocatedAmt);
                    xmlWriter.WriteEndElement();
                    }
                }
        }

        /// <summary>
        /// Writes one IRS1099R record: amounts and indicators, an optional distribution code, the
        /// percentages, the Roth first year and payment date, then the state entries, each of which
        /// may carry local tax data.
        /// </summary>
        private void Compose1099RDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099RRecord _1099R_Detail = _1099r.Process1099RDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            GenericFormData _1099_GenericData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("IRS1099R");
                ComposeGeneralFrmDetails(ref xmlWriter, _1099_GenericData);

                //Specific Details
                xmlWriter.WriteElementString("GrossDistributionAmt", _1099R_Detail.e1099R_DetailGrossDistributionAmt);
                xmlWriter.WriteElementString("TaxableAmt", _1099R_Detail.e1099R_DetailTaxableAmt);
                xmlWriter.WriteElementString("TxblAmountNotDeterminedInd", _1099R_Detail.e1099R_DetailTxblAmountNotDeterminedInd);
                xmlWriter.WriteElementString("TotalDistributionInd", _1099R_Detail.e1099R_DetailTotalDistributionInd);
                xmlWriter.WriteElementString("CapitalGainAmt", _1099R_Detail.e1099R_DetailCapitalGainAmt);
                xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099R_Detail.e1099R_DetailFederalIncomeTaxWithheldAmt);
                xmlWriter.WriteElementString("EmployeeContributionsAmt", _1099R_Detail.e1099R_DetailEmployeeContributionsAmt);
                xmlWriter.WriteElementString("NetUnrlzdSecuritiesApprcnAmt", _1099R_Detail.e1099R_DetailNetUnrlzdSecuritiesApprcnAmt);
            // Optional fields are skipped when null or empty; the amounts and indicators around
            // them are always written.
            if (!String.IsNullOrEmpty(_1099R_Detail.e1099R_DetailForm1099RDistributionCd))
            {
                xmlWriter.WriteElementString("Form1099RDistributionCd", _1099R_Detail.e1099R_DetailForm1099RDistributionCd);
            }
                xmlWriter.WriteElementString("IRASEPSIMPLEInd", _1099R_Detail.e1099R_DetailIRASEPSIMPLEInd);
            if (!String.IsNullOrEmpty(_1099R_Detail.e1099R_DetailTrumpAccountInd))
            {
                xmlWriter.WriteElementString("TrumpAccountInd", _1099R_Detail.e1099R_DetailTrumpAccountInd);
            }
                xmlWriter.WriteElementString("ExcessContributionsEarningsAmt", _1099R_Detail.e1099R_DetailExcessContributionsEarningsAmt);
                xmlWriter.WriteElementString("OtherDistributionAmt", _1099R_Detail.e1099R_DetailOtherDistributionAmt);
                if (!String.IsNullOrEmpty(_1099R_Detail.e1099R_DetailRcpntOthDistributionPct))
                {
                    xmlWriter.WriteElementString("RcpntOthDistributionPct", _1099R_Detail.e1099R_DetailRcpntOthDistributionPct);
                }
                if (!String.IsNullOrEmpty(_1099R_Detail.e1099R_DetailRcpntTotalDistributionPct))
                {
                    xmlWriter.WriteElementString("RcpntTotalDistributionPct", _1099R_Detail.e1099R_DetailRcpntTotalDistributionPct);
                }
                xmlWriter.WriteElementString("TotalEmployeeContributionsAmt", _1099R_Detail.e1099R_DetailTotalEmployeeContributionsAmt);
                xmlWriter.WriteElementString("IRRAllocatedAmt", _1099R_Detail.e1099R_DetailIRRAllocatedAmt);

                if (!String.IsNullOrEmpty(_1099R_Detail.e1099R_DetailDesignatedROTHAcctFirstYr))
                {
                    xmlWriter.WriteElementString("DesignatedROTHAcctFirstYr", _1099R_Detail.e1099R_DetailDesignatedROTHAcctFirstYr);
                }
                xmlWriter.WriteElementString("FATCAFilingRequirementInd", _1099R_Detail.e1099R_DetailFATCAFilingRequirementInd);

                if (!String.IsNullOrEmpty(_1099R_Detail.e1099R_DetailPaymentDt))
                {
                    xmlWriter.WriteElementString("PaymentDt", _1099R_Detail.e1099R_DetailPaymentDt);
                }

                // R loops over its state list with foreach on Form1099StateEntry values rather
                // than by index; the output still follows list order.
                if (_1099R_Detail.e1099R_StateDetailList != null)
                {
                    foreach (Form1099StateEntry states in _1099R_Detail.e1099R_StateDetailList)
                        {
                    xmlWriter.WriteStartElement("StateTaxInfo");
                        xmlWriter.WriteElementString("StateCd", states.DetailStateAbbreviationCd);
                        xmlWriter.WriteStartElement("State");
                            xmlWriter.WriteElementString("StateIdNum", states.DetailStateidNum);
                            xmlWriter.WriteElementString("StateTaxWithheldAmt", states.DetailStateTaxWithheldAmt);
                        xmlWriter.WriteEndElement(); //End Statesss

                        // LocalTaxInfo is skipped only when the first locality name equals the
                        // empty string. A null name passes the test, so the block is then written
                        // with whatever the entry holds. It sits after State, inside StateTaxInfo.
                        if (states.DetailStateLocalName1 != "")
                                {
                            xmlWriter.WriteStartElement("LocalTaxInfo");
                                xmlWriter.WriteElementString("LocalTaxWithheldAmt", states.DetailStateLocalTaxWithheldAmt1);
                                xmlWriter.WriteElementString("LocalityName", states.DetailStateLocalName1);
                                xmlWriter.WriteElementString("LocalityStateDistributionAmt", states.DetailStateLocalStateDistributionAmt1);
                            xmlWriter.WriteEndElement(); //End LocalTaxInfo
                        }
                        // Closes StateTaxInfo.
                        xmlWriter.WriteEndElement();
                    }
                }
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the four 1099-S totals; no state elements follow.
        /// </summary>
        private void Compose1099STotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099SData _1099s_TotalGrp = _1099s.Process1099STotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099STotalsGrp");
                xmlWriter.WriteElementString("TotalGrossProceedsAmt",_1099s_TotalGrp.e1099S_TotalGrossProceedsAmt);
                xmlWriter.WriteElementString("TotalCashGrossProceedsAmt",_1099s_TotalGrp.e1099S_TotalCashGrossProceedsAmt);
                xmlWriter.WriteElementString("TotalDAGrossProceedsAmt",_1099s_TotalGrp.e1099S_TotalDAGrossProceedsAmt);
                xmlWriter.WriteElementString("TotalBuyerRealEstateTaxAmt",_1099s_TotalGrp.e1099S_TotalBuyerRealEstateTaxAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes one IRS1099S record. The closing date, legal description and the digital-asset
        /// type, name, quantity and acquired date appear only when non-empty. Proceeds, buyer tax
        /// and the two transferor indicators are always written.
        /// </summary>
        private void Compose1099SDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            // The form data is fetched before the generic data; both receive m_err by reference.
            Form1099SData _1099s_Detail = _1099s.Process1099SDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            GenericFormData _1099_GenericData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("IRS1099S");
                ComposeGeneralFrmDetails(ref xmlWriter, _1099_GenericData);

                //Specific Details
            if (!String.IsNullOrEmpty(_1099s_Detail.e1099S_DetailClosingDt))
            {
                xmlWriter.WriteElementString("ClosingDt", _1099s_Detail.e1099S_DetailClosingDt);
            }
                xmlWriter.WriteElementString("TotalGrossProceedsAmt", _1099s_Detail.e1099S_DetailTotalGrossProceedsAmt);
                xmlWriter.WriteElementString("CashGrossProceedsAmt", _1099s_Detail.e1099S_DetailCashGrossProceedsAmt);
                xmlWriter.WriteElementString("DAGrossProceedsAmt", _1099s_Detail.e1099S_DetailDAGrossProceedsAmt);
            if (!String.IsNullOrEmpty(_1099s_Detail.e1099S_DetailAddressOrLegalDesc))
            {
                xmlWriter.WriteElementString("AddressOrLegalDesc", _1099s_Detail.e1099S_DetailAddressOrLegalDesc);
            }
                xmlWriter.WriteElementString("BuyerRealEstateTaxAmt", _1099s_Detail.e1099S_DetailBuyerRealEstateTaxAmt);
                xmlWriter.WriteElementString("TransferorRcvdConsiderationInd", _1099s_Detail.e1099S_DetailTransferorRcvdConsiderationInd);
                xmlWriter.WriteElementString("TransferorForeignPersonInd", _1099s_Detail.e1099S_DetailTransferorForeignPersonInd);
            if (!String.IsNullOrEmpty(_1099s_Detail.e1099S_DetailDATypeCd))
            {
                xmlWriter.WriteElementString("DATypeCd", _1099s_Detail.e1099S_DetailDATypeCd);
            }
            if (!String.IsNullOrEmpty(_1099s_Detail.e1099S_DetailDANm))
            {
                xmlWriter.WriteElementString("DANm", _1099s_Detail.e1099S_DetailDANm);
            }
            if (!String.IsNullOrEmpty(_1099s_Detail.e1099S_DetailDAUnitQty))
            {
                xmlWriter.WriteElementString("DAUnitQty", _1099s_Detail.e1099S_DetailDAUnitQty);
            }
            if (!String.IsNullOrEmpty(_1099s_Detail.e1099S_DetailAcquiredDt))
            {
                xmlWriter.WriteElementString("AcquiredDt", _1099s_Detail.e1099S_DetailAcquiredDt);
            }
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the three 1099-SA totals; no state elements follow.
        /// </summary>
        private void Compose1099SATotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099SAData _1099SA_TotalGrp = _1099sa.Process1099SATotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("IRS1099SATotalsGrp");
                xmlWriter.WriteElementString("TotalGrossDistributionAmt", _1099SA_TotalGrp.e1099SA_TotalGrossDistributionAmt);
                xmlWriter.WriteElementString("TotalExcessContributionsEarningsAmt", _1099SA_TotalGrp.e1099SA_TotalExcessContributionsEarningsAmt);
                xmlWriter.WriteElementString("TotalFMVOnDateOfDeathAmt", _1099SA_TotalGrp.e1099SA_TotalFMVOnDateOfDeathAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes one IRS1099SA record. Only the distribution code is optional, and the three
        /// account-type indicators end the record.
        /// </summary>
        private void Compose1099SADetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099SAData _1099SA_Detail = _1099sa.Process1099SADetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            GenericFormData _1099_GenericData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("IRS1099SA");
                ComposeGeneralFrmDetails(ref xmlWriter, _1099_GenericData);

                //Specific Details
                xmlWriter.WriteElementString("GrossDistributionAmt", _1099SA_Detail.e1099SA_DetailGrossDistributionAmt);
                xmlWriter.WriteElementString("ExcessContributionsEarningsAmt", _1099SA_Detail.e1099SA_DetailExcessContributionsEarningsAmt);
            if (!String.IsNullOrEmpty(_1099SA_Detail.e1099SA_DetailForm1099SADistributionCd))
            {
                xmlWriter.WriteElementString("Form1099SADistributionCd", _1099SA_Detail.e1099SA_DetailForm1099SADistributionCd);
            }
                xmlWriter.WriteElementString("FMVOnDateOfDeathAmt", _1099SA_Detail.e1099SA_DetailFMVOnDateOfDeathAmt);
                xmlWriter.WriteElementString("HSAInd", _1099SA_Detail.e1099SA_DetailHSAInd);
                xmlWriter.WriteElementString("ArcherMSAInd", _1099SA_Detail.e1099SA_DetailArcherMSAInd);
                xmlWriter.WriteElementString("MAMSAInd", _1099SA_Detail.e1099SA_DetailMAMSAInd);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the five 1098 totals under RefundableCredits1098TotalsGrp.
        /// </summary>
        private void Compose1098TotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1098Data _1098_TotalGrp = _1098.Process1098TotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("RefundableCredits1098TotalsGrp");
            xmlWriter.WriteElementString("TotalMortgageInterestReceivedAmt", _1098_TotalGrp.e1098_TotalMortgageInterestReceivedAmt);
            xmlWriter.WriteElementString("TotalOutstandingMortgPrincipalAmt", _1098_TotalGrp.e1098_TotalOutstandingMortgPrincipalAmt);
            xmlWriter.WriteElementString("TotalOverpaidInterestRefundAmt", _1098_TotalGrp.e1098_TotalOverpaidInterestRefundAmt);
            xmlWriter.WriteElementString("TotalMortgageInsurancePremiumsAmt", _1098_TotalGrp.e1098_TotalMortgageInsurancePremiumsAmt);
            xmlWriter.WriteElementString("TotalPrinResPurchasePointsPaidAmt", _1098_TotalGrp.e1098_TotalPrinResPurchasePointsPaidAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes one RefundableCredits1098 record; the property-address indicator decides whether
        /// a description or a full address follows.
        /// </summary>
        private void Compose1098Details(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1098Data _1098_Detail = _1098.Process1098Details(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            GenericFormData _1099_GenericData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("RefundableCredits1098");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099_GenericData);
            //Specific Details
            xmlWriter.WriteElementString("MortgageInterestReceivedAmt", _1098_Detail.e1098_DetailMortgageInterestReceivedAmt);
            xmlWriter.WriteElementString("OutstandingMortgPrincipalAmt", _1098_Detail.e1098_DetailOutstandingMortgPrincipalAmt);
            // The origination date is written every time, as an empty element when the processor
            // leaves it empty.
            xmlWriter.WriteElementString("MortgageOriginationDt", _1098_Detail.e1098_DetailMortgageOriginationDt);
            xmlWriter.WriteElementString("OverpaidInterestRefundAmt", _1098_Detail.e1098_DetailOverpaidInterestRefundAmt);
            xmlWriter.WriteElementString("MortgageInsurancePremiumsAmt", _1098_Detail.e1098_DetailMortgageInsurancePremiumsAmt);
            xmlWriter.WriteElementString("PrinResPurchasePointsPaidAmt", _1098_Detail.e1098_DetailPrinResPurchasePointsPaidAmt);
            // '1' writes the indicator and, if present, a property description. '0' writes the
            // indicator and a PropertyAddress/USAddress block. Any other value, null included,
            // writes neither the indicator nor any property data.
            if (_1098_Detail.e1098_DetailPropAddrSameBorrowerAddrInd == "1")
            {
                xmlWriter.WriteElementString("PropAddrSameBorrowerAddrInd", _1098_Detail.e1098_DetailPropAddrSameBorrowerAddrInd);

                if (!String.IsNullOrEmpty(_1098_Detail.e1098_DetailPropertyDesc))
                {
                    xmlWriter.WriteElementString("PropertyDesc", _1098_Detail.e1098_DetailPropertyDesc);
                }
            }
            else if (_1098_Detail.e1098_DetailPropAddrSameBorrowerAddrInd == "0")
            {
                xmlWriter.WriteElementString("PropAddrSameBorrowerAddrInd", _1098_Detail.e1098_DetailPropAddrSameBorrowerAddrInd);
                xmlWriter.WriteStartElement("PropertyAddress");
                xmlWriter.WriteStartElement("USAddress");

                xmlWriter.WriteElementString("AddressLine1Txt", _1098_Detail.e1098_DetailPropAddressLine1);
                if (!String.IsNullOrEmpty(_1098_Detail.e1098_DetailPropAddressLine2))
                {
                    xmlWriter.WriteElementString("AddressLine2Txt", _1098_Detail.e1098_DetailPropAddressLine2);
                }
                xmlWriter.WriteElementString("CityNm", _1098_Detail.e1098_DetailPropCityNm);
                xmlWriter.WriteElementString("StateAbbreviationCd", _1098_Detail.e1098_DetailPropStateAbbreviationCd);
                // The property ZIP is written as stored, without the validator's GetZip used for
                // recipient addresses.
                xmlWriter.WriteElementString("ZIPCd", _1098_Detail.e1098_DetailPropZIPCd);

                // Closes USAddress and then PropertyAddress.
                xmlWriter.WriteEndElement();
                xmlWriter.WriteEndElement();
            }

            // The property count and the free text are each written only when non-empty.
            if(!string.IsNullOrEmpty(_1098_Detail.e1098_DetailPropertiesSecuringMortgageCnt))
            {
                xmlWriter.WriteElementString("PropertiesSecuringMortgageCnt", _1098_Detail.e1098_DetailPropertiesSecuringMortgageCnt);
            }
                if (!String.IsNullOrEmpty(_1098_Detail.e1098_DetailOtherTxt))
                {
                    xmlWriter.WriteElementString("OtherTxt", _1098_Detail.e1098_DetailOtherTxt);
                }
            // Closes RefundableCredits1098.
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the single 1098-E total.
        /// </summary>
        private void Compose1098ETotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1098EData _1098E_TotalGrp = _1098e.Process1098ETotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("RefundableCredits1098ETotalsGrp");
            xmlWriter.WriteElementString("TotalStudentLoanIntRcvdByLenderAmt", _1098E_TotalGrp.e1098E_TotalStudentLoanIntRcvdByLenderAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes one RefundableCredits1098E record with the interest amount and one indicator.
        /// </summary>
        private void Compose1098EDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1098EData _1098E_Detail = _1098e.Process1098EDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            GenericFormData _1099_GenericData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("RefundableCredits1098E");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099_GenericData);
            //Specific Details
            xmlWriter.WriteElementString("StudentLoanIntRcvdByLenderAmt", _1098E_Detail.e1098E_DetailStudentLoanIntRcvdByLenderAmt);
            xmlWriter.WriteElementString("NotLoanOrigFeeOrCapInterestInd", _1098E_Detail.e1098E_DetailNotLoanOrigFeeOrCapInterestInd);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the five 1098-T totals.
        /// </summary>
        private void Compose1098TTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1098TData _1098T_TotalGrp = _1098t.Process1098TTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("RefundableCredits1098TTotalsGrp");
            xmlWriter.WriteElementString("TotalPaymentsReceivedQlfyExpnssAmt", _1098T_TotalGrp.e1098T_TotalPaymentsReceivedQlfyExpnssAmt);
            xmlWriter.WriteElementString("TotalPriorYearAdjustmentsAmt", _1098T_TotalGrp.e1098T_TotalPriorYearAdjustmentsAmt);
            xmlWriter.WriteElementString("TotalGrantsOrScholarshipsAmt", _1098T_TotalGrp.e1098T_TotalGrantsOrScholarshipsAmt);
            xmlWriter.WriteElementString("TotalPYAdjGrantsOrScholarshipsAmt", _1098T_TotalGrp.e1098T_TotalPYAdjGrantsOrScholarshipsAmt);
            xmlWriter.WriteElementString("TotalInsReimbursementOrRefundAmt", _1098T_TotalGrp.e1098T_TotalInsReimbursementOrRefundAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes one RefundableCredits1098T record; all eight specific fields are written
        /// unconditionally.
        /// </summary>
        private void Compose1098TDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1098TData _1098T_Detail = _1098t.Process1098TDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            GenericFormData _1099_GenericData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("RefundableCredits1098T");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099_GenericData);
            //Specific Details
            xmlWriter.WriteElementString("PaymentsReceivedQlfyExpnssAmt", _1098T_Detail.e1098T_DetailPaymentsReceivedQlfyExpnssAmt);
            xmlWriter.WriteElementString("PriorYearAdjustmentsAmt", _1098T_Detail.e1098T_DetailPriorYearAdjustmentsAmt);
            xmlWriter.WriteElementString("GrantsOrScholarshipsAmt", _1098T_Detail.e1098T_DetailGrantsOrScholarshipsAmt);
            xmlWriter.WriteElementString("PYAdjGrantsOrScholarshipsAmt", _1098T_Detail.e1098T_DetailPYAdjGrantsOrScholarshipsAmt);
            xmlWriter.WriteElementString("PymtRcvdIncldAmtSpcfdPeriodInd", _1098T_Detail.e1098T_DetailPymtRcvdIncldAmtSpcfdPeriodInd);
            xmlWriter.WriteElementString("HalfTimeStudentInd", _1098T_Detail.e1098T_DetailHalfTimeStudentInd);
            xmlWriter.WriteElementString("GraduateStudentInd", _1098T_Detail.e1098T_DetailGraduateStudentInd);
            xmlWriter.WriteElementString("InsReimbursementOrRefundAmt", _1098T_Detail.e1098T_DetailInsReimbursementOrRefundAmt);
            xmlWriter.WriteEndElement();
        }
        #endregion

        #endregion

        /// <summary>
        /// Builds the collaborators and empty lists a run needs; composeXML supplies everything
        /// else. No method here resets the summary list, the error list or the file counter, so
        /// they start empty only on a new instance.
        /// </summary>
        public XML1099_Corrected()
        {
            // Empty until createXML sets the generated name.
            strFileName = "";
            // Empty issuer and transmitter objects are held until composeXML and
            // ComposeIssuerDetails replace them.
            m_issuerData = new IssuerData();
            m_transmitter = new TransmitterInfo();
            validator = new FormValidator();
            // Created once; composeXML asks it for a new ID on each call.
            transmissionID = new TransmissionIdGenerator();
            util = new XMLutil();
            // This preparer is replaced by util.getPreparer() at the start of composeXML.
            pr = new PreparerInfo();
            generic = new GenericFormProcessor();
            issuer = new Issuer1099Processor();
            dU = new DataUtilities();
            // Both lists are shared with the caller by reference after a run.
            m_validComp = new List<string>();
            m_err = new List<ErrorUtilities>();
            // The only place the counter is set to zero.
            totalFileSent = 0;
            // One processor per form type; each is reused for both the totals and the detail of
            // its type.
            _1099a = new Form1099AProcessor();
            _1099b = new Form1099BProcessor();
            _1099c = new _1099C();
            _1099div = new Dividend1099Processor();
            _1099int = new Interest1099Processor();
            _1099k = new Form1099KProcessor();
            _1099misc = new Form1099Misc();
            _1099nec = new _1099NEC();
            _1099oid = new Oid1099Processor();
            _1099q = new Form1099QProcessor();
            _1099r = new Form1099RProcessor();
            _1099s = new _1099S();
            _1099sa = new Form1099SAProcessor();
            _1098 = new Form1098Processor();
            _1098e = new Form1098EProcessor();
            _1098t = new Form1098TProcessor();
        }
    }
}
