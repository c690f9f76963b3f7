/*
 * Turns one corrected 1099 or 1098 record into an XML submission file and hands that file to the
 * file utilities under an .eft name. composeXML copies its arguments into fields, derives a
 * transmission ID from the TCC and calls createXML, which writes a Submission root holding a
 * header manifest and one IRS1099Corrected group. Inside that group the totals section runs first:
 * it loads the issuer into m_issuerData and the corrected record into temp, and the detail section
 * then reads both fields, so the two sections must stay in that order. The type1099 string on the
 * grid picks one of sixteen form writers for both sections. Each writer pulls its values from a
 * form processor that also receives the shared error list, and summary lines gather in m_validComp
 * for the caller.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Windows.Forms;
using System.Xml;

namespace TorsaVan
{
    /// <summary>
    /// Keeps per-run state in fields rather than passing it between methods: composeXML fills the
    /// fields and every Compose method reads them. m_validComp, m_err and totalFileSent are never
    /// cleared, so a second composeXML call on the same instance adds to whatever the first call
    /// left in them.
    /// </summary>
    class XML1099_Corrected
    {
        /// <summary>
        /// Relative XML file name built in createXML. The writer creates the file relative to the
        /// current working directory, and createXML returns this name to composeXML.
        /// </summary>
        private string strFileName = "";
        /// <summary>
        /// Full .eft path built in composeXML and handed back to the caller through the fileDir ref
        /// parameter.
        /// </summary>
        private string strZipFileName;
        /// <summary>
        /// strCompPath is set equal to strDataPath and becomes the folder prefix of the .eft name.
        /// It is joined by plain concatenation, so the data path must already end with a separator
        /// or the file name is glued onto the folder name.
        /// </summary>
        private string strDataPath, strCompPath;
        private string strReturnData;
        /// <summary>
        /// Filled through readCustomerId's ref parameter and used as the middle segment of the .eft
        /// name.
        /// </summary>
        private string strCustomerId;
        /// <summary>
        /// Company key taken from the grid. It is the lookup key for the issuer and the first
        /// argument of every form processor and generic-data call.
        /// </summary>
        private string strCompanyID;
        /// <summary>
        /// Transmitter control code. It is the only input given to the transmission ID generator.
        /// </summary>
        private string strTcc;

        private Preparer m_preaparer;
        /// <summary>
        /// Starts as an empty IssuerData and is replaced by ComposeIssuerDetails during the totals
        /// section. ComposeSubmission1Grp reads it afterwards for the summary lines and the company
        /// ID, so any read before the header section runs sees the empty default.
        /// </summary>
        private IssuerData m_issuerData = new IssuerData();
        private TransmitterInfo m_transmitter = new TransmitterInfo();
        /// <summary>
        /// Used to split a previous person name into its parts and to pass recipient ZIP codes
        /// through GetZip before they are written.
        /// </summary>
        private FormValidator validator = new FormValidator();
        /// <summary>
        /// Tax year written as TaxYr in the manifest, the totals group and every detail record. It
        /// is also part of the lookup key for the corrected record in ProcessCorrectedEntry.
        /// </summary>
        public string strTaxYear;

        private TransmissionIdGenerator transmissionID = new TransmissionIdGenerator();
        /// <summary>
        /// String form of the generated transmission ID. createXML takes its first 13 characters
        /// for the file name, so it must be at least that long or Substring throws.
        /// </summary>
        private string m_transmissionID;
        /// <summary>
        /// Pipe-separated record key. Its first three segments go into the summary lines, and the
        /// whole string is written as RecordSequenceNum in the previously submitted recipient
        /// block.
        /// </summary>
        private string m_uniqueRecordID;
        /// <summary>
        /// Source of the form type, company ID, vendor ID, correction flags and previous recipient
        /// details. Every dispatch on form type reads type1099 from here.
        /// </summary>
        private CorrectedEntryGrid m_correctedGrid;
        /// <summary>
        /// Corrected record loaded by ComposeSubmission1Header and passed into
        /// ComposeIRSubmission1Detail afterwards. It stays null until the totals section has run.
        /// </summary>
        private Main1099 temp;
        private XMLutil util = new XMLutil();
        /// <summary>
        /// Preparer contact details. The field is replaced at the start of composeXML and read by
        /// the manifest for ContactPerson, the email and the phone number.
        /// </summary>
        private PreparerInfo pr = new PreparerInfo();

        private GenericFormProcessor generic = new GenericFormProcessor();
        private Issuer1099Processor issuer = new Issuer1099Processor();
        private DataUtilities dU = new DataUtilities();

        /// <summary>
        /// Summary lines in the order they are produced: run date, issuer, record key segments,
        /// recipient name with a masked TIN, then the final count. composeXML hands this same list
        /// object to the caller.
        /// </summary>
        private List<string> m_validComp = new List<string>();
        /// <summary>
        /// Error list passed by ref to every processor call, so a processor can append to it or
        /// even assign a new list. composeXML returns whatever list the field holds once createXML
        /// has finished.
        /// </summary>
        private List<ErrorUtilities> m_err = new List<ErrorUtilities>();

        /// <summary>
        /// These three flags are copied from the grid in composeXML. The first two are forwarded as
        /// arguments to every form processor call, and sameRecipientInfo chooses where the
        /// PrevSubmittedRecipient block takes its data from.
        /// </summary>
        private bool incorrectFormFiled = false;
        private bool incorrectFrmtoRcpnt = false;
        private bool sameRecipientInfo = false;
        /// <summary>
        /// Incremented once for each detail record written. With one record per call it ends at 1,
        /// and it stays 0 when type1099 matches none of the known forms.
        /// </summary>
        int totalFileSent = 0;

        /// <summary>
        /// One processor per supported form. Each Compose...TotalGrp and Compose...Details pair
        /// calls the same processor, once for the totals and once for the detail values.
        /// </summary>
        private Form1099AProcessor _1099a = new Form1099AProcessor();
        private Form1099BProcessor _1099b = new Form1099BProcessor();
        private Form1099CProcessor _1099c = new Form1099CProcessor();
        private DivFormProcessor _1099div = new DivFormProcessor();
        private Form1099IntProcessor _1099int = new Form1099IntProcessor();
        private Form1099KProcessor _1099k = new Form1099KProcessor();
        private Form1099MiscProcessor _1099misc = new Form1099MiscProcessor();
        private Form1099NecProcessor _1099nec = new Form1099NecProcessor();
        private Form1099OidProcessor _1099oid = new Form1099OidProcessor();
        private Form1099QProcessor _1099q = new Form1099QProcessor();
        private Form1099RProcessor _1099r = new Form1099RProcessor();
        private Form1099SProcessor _1099s = new Form1099SProcessor();
        private Form1099SAProcessor _1099sa = new Form1099SAProcessor();
        private Form1098Processor _1098 = new Form1098Processor();
        private Form1098EProcessor _1098e = new Form1098EProcessor();
        private Form1098TProcessor _1098t = new Form1098TProcessor();

        /// <summary>
        /// Entry point. It stores the transmitter, preparer, record key and grid in fields, writes
        /// the XML, then builds the .eft name and passes both names to the file utilities.
        /// validComp receives the summary list and fileDir the .eft path, while the return value is
        /// the error list.
        /// </summary>
        public List<ErrorUtilities> composeXML(string taxYr, TransmitterInfo _1099Transmitter, string uniqueRecordID, CorrectedEntryGrid correctedGrid, ref string fileDir, Preparer preparer, ref List<string> validComp)
        {
            // Preparer details must be loaded before createXML runs, because
            // ComposeTransmissionManifest reads pr for the contact name, email and phone.
            pr = util.getPreparer();

            FileUtilities fileutil = new FileUtilities();
            List<ErrorUtilities> error = new List<ErrorUtilities>();

            // These three helpers are created on each call and are used only after the XML is
            // written, to build the .eft file name.
            WinRegistry w = new WinRegistry();

            PublicVariables pv = new PublicVariables();

            StringUtilities su = new StringUtilities();

            m_transmitter = _1099Transmitter;
            m_preaparer = preparer;
            m_uniqueRecordID = uniqueRecordID;
            m_correctedGrid = correctedGrid;

            // The flags are captured here because the form processors receive them as plain
            // arguments and do not read the grid themselves.
            incorrectFormFiled = m_correctedGrid.incorrectFormFiled;
            incorrectFrmtoRcpnt = m_correctedGrid.incorrectFrmtoRcpnt;
            sameRecipientInfo = m_correctedGrid.sameRecipientInfo;

            strTaxYear = taxYr;
            // The company ID comes from the grid, not from the transmitter. The issuer lookup and
            // every form processor use this value.
            strCompanyID = correctedGrid.companyId;
            strTcc = _1099Transmitter.TCC;

            // The ID must exist before createXML runs, which writes it as UniqueTransmissionId and
            // also cuts part of the file name from it.
            m_transmissionID = transmissionID.generate_transmissionID(strTcc).ToString();

            // Writes the whole XML file and returns its name. Running it also fills m_err,
            // m_validComp and totalFileSent.
            string xmlString = createXML();

            // These assignments copy list references, not list contents, so the caller receives
            // the same lists that the Compose methods filled.
            error = m_err;
            validComp = m_validComp;

            // The customer ID and data path are read only after the XML is written, and they
            // affect nothing but the .eft name.
            w.readCustomerId(ref strCustomerId);
            strDataPath = pv.GetDataPath();

            strCompPath = strDataPath;

            // The RandomPassword result becomes the last segment of the name, so it is the only
            // part that differs between files written for the same company and customer.
            string rndPassword = su.RandomPassword();

            // Example: data path D, transmitter companyID 12, customer ID 345 and suffix ab9 give
            // D + "12-345-ab9.eft". The company segment comes from m_transmitter.companyID, not
            // from strCompanyID.
            strZipFileName = (strCompPath + m_transmitter.companyID + "-") + strCustomerId + "-" + rndPassword + ".eft";

            // AddFileList receives the XML file name and the .eft path before deleteFile is called
            // with that same name. Keep this order so the XML file still exists while AddFileList
            // uses it.
            fileutil.AddFileList(xmlString, strZipFileName);
            // Despite the parameter name, fileDir receives the full .eft file path and not a
            // folder.
            fileDir = strZipFileName;
            fileutil.deleteFile(xmlString);

            return error;
        }

        /// <summary>
        /// Opens a writer on a new file, writes the Submission root with its attributes, then the
        /// header manifest and the IRS1099Corrected group, and closes the writer. The final summary
        /// line is added only after both sections, so it carries the finished count.
        /// </summary>
        public string createXML()
        {
            XmlDocument xmlDocumentation = new XmlDocument();
            XmlTextWriter xmlWriter;
            // The short date text depends on the current culture. Only slashes are stripped, so a
            // culture that uses another separator keeps it in the file name.
            string currentDate = DateTime.Now.ToShortDateString().Replace("/", "");

            // Example: type 1099-NEC and an ID whose first 13 characters contain two dashes give
            // "1099NEC", then the 11 remaining ID characters, then the date digits and ".xml". An
            // ID shorter than 13 characters makes Substring throw ArgumentOutOfRangeException
            // before any file is created.
            strFileName = m_correctedGrid.type1099.Replace("-", "") + "_" + m_transmissionID.Substring(0, 13).Replace("-", "") + currentDate + ".xml";

            // UTF8Encoding(false) writes no byte-order mark, so the file begins directly with the
            // declaration written below.
            xmlWriter = new XmlTextWriter(strFileName, new System.Text.UTF8Encoding(false));
            xmlWriter.Formatting = Formatting.Indented;

            // The declaration is written by hand as a processing instruction and names UTF-8 to
            // match the writer's encoding.
            xmlWriter.WriteProcessingInstruction("xml", "version=\"1.0\" encoding=\"UTF-8\"");
            xmlWriter.WriteStartElement("Submission"); // Submission tag start

            // The root carries three attributes: the XML Schema instance namespace, a no-namespace
            // schema location and the efile namespace declaration.
            xmlWriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance");
            xmlWriter.WriteAttributeString("xsi:noNamespaceSchemaLocation", "IRS1099Corrected.xsd");
            xmlWriter.WriteAttributeString("xmlns:efile", "https://www.irs.gov/efile");
            // efile:Header is opened here but closed by the last end call in
            // ComposeTransmissionManifest.
            xmlWriter.WriteStartElement("efile:Header");

            // The manifest must finish before the form group starts, because its final end call
            // closes the header element opened just above.
            ComposeTransmissionManifest(ref xmlWriter);

            ComposeSubmission1Grp(ref xmlWriter);

            // Added after ComposeSubmission1Grp, so the count already includes the detail record
            // just written.
            m_validComp.Add("Final File Detail: " + totalFileSent.ToString());

            // Close also ends any element still open, which at this point is only Submission, and
            // flushes the file before its name is returned.
            xmlWriter.Close(); // Submission tag end

            return strFileName;
        }

        /// <summary>
        /// Writes the transmission-level fields: fixed codes, the generated ID and tax year, the
        /// transmitter's identity and US address, the preparer's contact details, and fixed payment
        /// and filler values. Only the transmitter data, preparer data, ID and tax year vary
        /// between runs; every other value here is a literal.
        /// </summary>
        private void ComposeTransmissionManifest(ref XmlTextWriter xmlWriter)
        {
            xmlWriter.WriteElementString("TransmissionFormatCd", "XML");
            xmlWriter.WriteElementString("UniqueTransmissionId", m_transmissionID);

            xmlWriter.WriteElementString("TaxYr", strTaxYear);
            // These three codes are fixed literals and do not depend on the grid, the form type or
            // the transmitter.
            xmlWriter.WriteElementString("TransmissionTypeCd", "O");
            xmlWriter.WriteElementString("ReplacementOrCorrectedDataInd", "0");
            xmlWriter.WriteElementString("TransmitterControlCd", "AIW@IRSPROGV4");

            xmlWriter.WriteStartElement("TransmitterGrp");

            // TIN, TIN type and TCC come straight from the TransmitterInfo passed to composeXML.
            xmlWriter.WriteElementString("TIN", m_transmitter.TIN);
            xmlWriter.WriteElementString("TINTypeCd", m_transmitter.TINSubmittedTypeCd);
            xmlWriter.WriteElementString("TCC", m_transmitter.TCC);
            // Written as an empty element on every run.
            xmlWriter.WriteElementString("TransmitterControlNumberTxt", "");

            xmlWriter.WriteElementString("PersonNm", m_transmitter.PersonNm);
            xmlWriter.WriteStartElement("BusinessNameGrp");
            xmlWriter.WriteStartElement("BusinessNameDetail");
            xmlWriter.WriteElementString("BusinessNameLine1Txt", m_transmitter.BusinessName);
            // This end call closes BusinessNameDetail only. BusinessNameGrp stays open, so the
            // address group that follows is nested inside it.
            xmlWriter.WriteEndElement();
            xmlWriter.WriteStartElement("TransmitterUSAddressGrp");
            xmlWriter.WriteStartElement("USAddress");
            xmlWriter.WriteElementString("AddressLine1Txt", m_transmitter.AddressLine1Txt);
            // Only a null second address line is skipped. An empty string still produces an empty
            // AddressLine2Txt element.
            if (m_transmitter.AddressLine2Txt != null)
                xmlWriter.WriteElementString("AddressLine2Txt", m_transmitter.AddressLine2Txt);

            xmlWriter.WriteElementString("CityNm", m_transmitter.CityNm);
            xmlWriter.WriteElementString("StateAbbreviationCd", m_transmitter.StateAbbreviationCd);
            xmlWriter.WriteElementString("ZIPCd", m_transmitter.ZIPCd);

            // These three end calls close USAddress, TransmitterUSAddressGrp and then
            // BusinessNameGrp, in that order.
            xmlWriter.WriteEndElement();
            xmlWriter.WriteEndElement();
            xmlWriter.WriteEndElement();//BusinessNameGrp

            // The contact name sits in its own ContactPerson element, while the email and phone
            // that follow are its siblings directly under TransmitterGrp.
            xmlWriter.WriteStartElement("ContactPerson");
            xmlWriter.WriteElementString("ContactNm", pr.PreparerContactName);
            xmlWriter.WriteEndElement();

            xmlWriter.WriteElementString("ContactEmailAddressTxt", pr.PreparerEmail);
            xmlWriter.WriteElementString("ContactPhoneNum", pr.PreparerPhoneNumber);

            xmlWriter.WriteEndElement(); //end TransmitterGrp

            // The payment indicator and record count are fixed at zero, and the additional text
            // and fillers are fixed literals, so no input changes this part of the header.
            xmlWriter.WriteElementString("PaymentIndicator", "0");
            xmlWriter.WriteElementString("NumberOfPaymentRecords", "0");

            xmlWriter.WriteElementString("AdditionalPaymentInformationTxt", "");
            xmlWriter.WriteElementString("Hdr_Filler", "");
            xmlWriter.WriteElementString("Hdr_Filler2", "0");
            xmlWriter.WriteElementString("Hdr_Filler3", "0");
            xmlWriter.WriteElementString("Hdr_Filler4", "0");

            // Closes the efile:Header element opened in createXML.
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Opens efile:IRS1099Corrected, writes the totals section, records the summary lines, then
        /// writes the detail section. ComposeSubmission1Header must run first because it fills
        /// m_issuerData and temp, which both the summary and ComposeIRSubmission1Detail read.
        /// </summary>
        private void ComposeSubmission1Grp(ref XmlTextWriter xmlWriter)
        {
            xmlWriter.WriteStartElement("efile:IRS1099Corrected"); // IRS1099Corrected tag start

            ComposeSubmission1Header(ref xmlWriter);

            // The run date text uses the current culture's short date format.
            m_validComp.Add("Run Date Time: " + DateTime.Now.ToShortDateString() + ".");

            m_validComp.Add("Submission 1 Detail: ");

            // A non-empty issuer business name gives a line with company ID and business name;
            // otherwise the issuer person's first and last names are listed. The two branches take
            // the company ID from different sources: the grid's strCompanyID and the issuer
            // record's companyID.
            if (!string.IsNullOrEmpty(m_issuerData.IssuerBusinessNameLine1Txt))
            {
                m_validComp.Add("CompanyID: " + strCompanyID + " / Business Name: " + m_issuerData.IssuerBusinessNameLine1Txt);
            }
            else
            {
                m_validComp.Add("CompanyID: " + m_issuerData.companyID + " / First Name: " + m_issuerData.IssuerPersonFirstNameTxt + " Last Name: " + m_issuerData.IssuerPersonLastNameTxt + ".");
            }
            
            // Example: "R1|V7|1099-NEC" yields UniqueRecID R1, Vendor Code V7 and Type 1099-NEC. A
            // key with fewer than three segments throws IndexOutOfRangeException here, after the
            // totals section has already been written.
            string[] uniqueRecID = m_uniqueRecordID.Split('|');
            m_validComp.Add("UniqueRecID: " + uniqueRecID[0]);
            m_validComp.Add("Vendor Code: " + uniqueRecID[1]);
            m_validComp.Add("Type: " + uniqueRecID[2]);

            // temp holds the record loaded during the totals section, so the detail record
            // describes the same record the totals were built from.
            ComposeIRSubmission1Detail(ref xmlWriter, temp, m_issuerData.companyID);

            xmlWriter.WriteEndElement(); // IRS1099Corrected
        }

        /// <summary>
        /// Fetches the corrected record by company, tax year, vendor and form type. strTaxYear must
        /// already be set, which composeXML does before createXML is called.
        /// </summary>
        private Main1099 ProcessCorrectedEntry(string companyID, CorrectedEntryGrid correctedGrid)
        {
            Main1099 correctedEntry = dU.getCorrectedEntry(companyID, strTaxYear, correctedGrid.idVendor, correctedGrid.type1099);

            return correctedEntry;
        }

        /// <summary>
        /// Writes the totals group: fixed return and record markers, the Filer block, the form tag,
        /// and one form-specific totals element inside CorrectedByType. Along the way it loads the
        /// issuer and the corrected record into fields that the detail section reuses.
        /// </summary>
        private void ComposeSubmission1Header(ref XmlTextWriter xmlWriter)
        {
            xmlWriter.WriteStartElement("efile:IRS1099CorrectedTotalGrp");

            // ReturnType, CorrectedReturnInd and RecordIsCorrectedInd are fixed here. RecordId is
            // "01" for this totals record, while every detail record written by
            // ComposeGeneralFrmDetails uses "02".
            xmlWriter.WriteElementString("ReturnType", "CorrectedAfterAbate");
            xmlWriter.WriteElementString("TaxYr", strTaxYear);

            // Must run before the detail section and the summary lines, because it is what assigns
            // m_issuerData.
            ComposeIssuerDetails(ref xmlWriter);

            // Only the "-Misc" suffix is removed: "1099-Misc" becomes "1099", while types such as
            // "1099-NEC" or "1098-T" are written unchanged.
            string ret1099 = m_correctedGrid.type1099.Replace("-Misc", "");
            xmlWriter.WriteElementString("TagForm1099Cd", ret1099);
            xmlWriter.WriteElementString("CorrectedReturnInd", "true");
            xmlWriter.WriteElementString("RecordId", "01");
            xmlWriter.WriteElementString("RecordIsCorrectedInd", "true");

            // The record is loaded once here and kept in temp, so the totals and the detail
            // section work from the same data.
            temp = ProcessCorrectedEntry(m_correctedGrid.companyId, m_correctedGrid);

            xmlWriter.WriteStartElement("CorrectedByType");
            // Matching is exact and case-sensitive, so "1099-Misc" must be spelled that way and
            // "1099-MISC" matches nothing. A type that matches none of the sixteen branches leaves
            // CorrectedByType empty, and no totals processor is called.
            if (m_correctedGrid.type1099 == "1099-A")
            {
                Compose1099ATotalGrp(ref xmlWriter, temp);
            }
            else if (m_correctedGrid.type1099 == "1099-B")
            {
                Compose1099BTotalGrp(ref xmlWriter, temp);
            }
            else if (m_correctedGrid.type1099 == "1099-C")
            {
                Compose1099CTotalGrp(ref xmlWriter, temp);
            }
            else if (m_correctedGrid.type1099 == "1099-DIV")
            {
                Compose1099DIVTotalGrp(ref xmlWriter, temp);
            }
            else if (m_correctedGrid.type1099 == "1099-INT")
            {
                Compose1099INTTotalGrp(ref xmlWriter, temp);
            }
            else if (m_correctedGrid.type1099 == "1099-K")
            {
                Compose1099KTotalGrp(ref xmlWriter, temp);
            }
            else if (m_correctedGrid.type1099 == "1099-Misc")
            {
                Compose1099MISCTotalGrp(ref xmlWriter, temp);
            }
            else if (m_correctedGrid.type1099 == "1099-NEC")
            {
                Compose1099NECTotalGrp(ref xmlWriter, temp);
            }
            else if (m_correctedGrid.type1099 == "1099-OID")
            {
                Compose1099OIDTotalGrp(ref xmlWriter, temp);
            }
            else if (m_correctedGrid.type1099 == "1099-Q")
            {
                Compose1099QTotalGrp(ref xmlWriter, temp);
            }
            else if (m_correctedGrid.type1099 == "1099-R")
            {
                Compose1099RTotalGrp(ref xmlWriter, temp);
            }
            else if (m_correctedGrid.type1099 == "1099-S")
            {
                Compose1099STotalGrp(ref xmlWriter, temp);
            }
            else if (m_correctedGrid.type1099 == "1099-SA")
            {
                Compose1099SATotalGrp(ref xmlWriter, temp);
            }
            else if (m_correctedGrid.type1099 == "1098")
            {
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
            // Closes CorrectedByType whether or not any branch wrote a form element.
            xmlWriter.WriteEndElement();

            xmlWriter.WriteEndElement(); // IRS1099CorrectedTotalGrp
        }

        /// <summary>
        /// Writes one Correction element holding the detail record for the form named by type1099
        /// and counts it in totalFileSent. The branch strings mirror those in
        /// ComposeSubmission1Header, so a new form type needs a branch in both places to get both
        /// totals and details.
        /// </summary>
        private void ComposeIRSubmission1Detail(ref XmlTextWriter xmlWriter, Main1099 current1099, string companyID)
        {
            xmlWriter.WriteStartElement("Correction");

            // Each branch increments totalFileSent after its writer returns. An unknown type
            // writes an empty Correction and leaves the count unchanged, which the summary then
            // shows as "Final File Detail: 0".
            if (m_correctedGrid.type1099 == "1099-A")
            {
                Compose1099ADetails(ref xmlWriter, current1099);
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
            else if (m_correctedGrid.type1099 == "1099-Misc")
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
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Loads the issuer for strCompanyID into m_issuerData and writes the Filer block: a fixed
        /// filer type, the TIN and TIN type, a name chosen by TIN type, the US address and the
        /// phone number.
        /// </summary>
        private void ComposeIssuerDetails(ref XmlTextWriter xmlWriter)
        {
            m_issuerData = issuer.Process1099Issuer(strCompanyID);

            xmlWriter.WriteStartElement("Filer");

            // FilerTypeInd is the literal 1 on every run.
            xmlWriter.WriteElementString("FilerTypeInd", "1");
            xmlWriter.WriteElementString("TIN", m_issuerData.IssuerTIN);
            xmlWriter.WriteElementString("TINType", m_issuerData.IssuerTINSubmittedTypeCd);

            // TIN type "1" writes a person name and "2" a business name. Any other value,
            // including an empty one, writes no name element at all.
            if (m_issuerData.IssuerTINSubmittedTypeCd == "1")
            {
                xmlWriter.WriteStartElement("PersonNm");
                xmlWriter.WriteElementString("PersonFirstNmLine", m_issuerData.IssuerPersonFirstNameTxt);
                xmlWriter.WriteElementString("PersonLastNmLine", m_issuerData.IssuerPersonLastNameTxt);
                xmlWriter.WriteEndElement();
            }
            else if (m_issuerData.IssuerTINSubmittedTypeCd == "2")
            {
                xmlWriter.WriteStartElement("BusinessNm");
                xmlWriter.WriteElementString("BusinessNameLine1Txt", m_issuerData.IssuerBusinessNameLine1Txt);
                xmlWriter.WriteEndElement();
            }

            xmlWriter.WriteStartElement("FilerUSAddressGrp");
            xmlWriter.WriteStartElement("USAddress");

            xmlWriter.WriteElementString("AddressLine1Txt", m_issuerData.IssuerAddressLine1Txt);
            // As in the transmitter address, only a null second line is skipped; an empty string
            // still writes the element.
            if (m_issuerData.IssuerAddressLine2Txt != null)
                xmlWriter.WriteElementString("AddressLine2Txt", m_issuerData.IssuerAddressLine2Txt);
            xmlWriter.WriteElementString("CityNm", m_issuerData.IssuerCityNm);
            xmlWriter.WriteElementString("StateAbbreviationCd", m_issuerData.IssuerStateAbbreviationCd);
            xmlWriter.WriteElementString("ZIPCd", m_issuerData.IssuerZIPCd);

            xmlWriter.WriteEndElement();
            xmlWriter.WriteEndElement();
            // PhoneNum is written after both address elements close, so it is a direct child of
            // Filer.
            xmlWriter.WriteElementString("PhoneNum", m_issuerData.IssuerPhoneNum);

            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the recipient as previously submitted, keyed by the full unique record ID. When
        /// sameRecipientInfo is set, the current recipient data stands in for the previous one;
        /// otherwise the previous TIN and name come from the grid.
        /// </summary>
        private void ComposePrevSubmittedRecipient(ref XmlTextWriter xmlWriter, GenericFormData genData)
        {
            xmlWriter.WriteStartElement("PrevSubmittedRecipient");
            xmlWriter.WriteElementString("RecordSequenceNum", m_uniqueRecordID);

            if (sameRecipientInfo)
            {
                xmlWriter.WriteElementString("TIN", genData.DetailRecepientTIN);

                // TIN type "1" selects a person name. Every other type, including an empty one,
                // falls through to the business name.
                if (genData.DetailRecepientTINSubmittedTypeCD == "1")
                {
                    xmlWriter.WriteStartElement("PersonNm");
                    xmlWriter.WriteElementString("PersonFirstNmLine", genData.DetailRecepientPersonFirstNm);

                    if (!string.IsNullOrEmpty(genData.DetailRecepientPersonMiddleNm))
                    {
                        xmlWriter.WriteElementString("PersonMiddleNmLine", genData.DetailRecepientPersonMiddleNm);
                    }

                    xmlWriter.WriteElementString("PersonLastNmLine", genData.DetailRecepientPersonLastNm);
                    xmlWriter.WriteEndElement();
                }
                else
                {
                    xmlWriter.WriteStartElement("BusinessNm");
                    xmlWriter.WriteElementString("BusinessNameLine1Txt", genData.DetailRecepientBusinessNameLineTxt1);
                    xmlWriter.WriteEndElement();
                }
            }
            else
            {
                // Dashes are removed from the previous TIN, so "12-345" becomes "12345". The
                // current-recipient branch above writes its TIN as stored.
                xmlWriter.WriteElementString("TIN", m_correctedGrid.prevTIN.Replace("-", ""));
                // Here the name form is chosen by soleProprietor, not by TIN type. A single
                // prevPersonName string is split by the validator into first, optional middle and
                // last parts.
                if (m_correctedGrid.soleProprietor)
                {
                    xmlWriter.WriteStartElement("PersonNm");
                    xmlWriter.WriteElementString("PersonFirstNmLine", validator.GetFirstName(m_correctedGrid.prevPersonName));

                    // GetMiddleName is called once to test and once to write, so the middle name
                    // element appears only when it returns non-empty text.
                    if (!string.IsNullOrEmpty(validator.GetMiddleName(m_correctedGrid.prevPersonName)))
                    {
                        xmlWriter.WriteElementString("PersonMiddleNmLine", validator.GetMiddleName(m_correctedGrid.prevPersonName));
                    }

                    xmlWriter.WriteElementString("PersonLastNmLine", validator.GetLastName(m_correctedGrid.prevPersonName));
                    xmlWriter.WriteEndElement();
                }
                else
                {
                    xmlWriter.WriteStartElement("BusinessNm");
                    xmlWriter.WriteElementString("BusinessNameLine1Txt", m_correctedGrid.prevBusinessName);
                    xmlWriter.WriteEndElement();
                }
            }
            
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the fields shared by every detail record: the tax year, fixed correction markers,
        /// the previously submitted recipient, and the corrected Recipient with its name and
        /// address. It also adds the recipient's name and a masked TIN line to the summary. Each
        /// form's Details writer calls it right after opening its form element, so these fields
        /// always come first in a record.
        /// </summary>
        private void ComposeGeneralFrmDetails(ref XmlTextWriter xmlWriter, GenericFormData genericData)
        {
            xmlWriter.WriteElementString("TaxYr", strTaxYear);
            xmlWriter.WriteElementString("CorrectedReturnInd", "true");
            // Detail records carry RecordId 02, while the totals section writes 01.
            xmlWriter.WriteElementString("RecordId", "02");
            xmlWriter.WriteElementString("RecordIsCorrectedInd", "true");
            // The previous recipient block is written before the corrected Recipient element.
            ComposePrevSubmittedRecipient(ref xmlWriter, genericData);

            xmlWriter.WriteStartElement("Recipient");

            // For TIN type "1" the TIN, TINType and the person name are written. The
            // summary records the TIN as withheld.
            if (genericData.DetailRecepientTINSubmittedTypeCD == "1")
            {
                xmlWriter.WriteElementString("TIN", genericData.DetailRecepientTIN);
                xmlWriter.WriteElementString("TINType", genericData.DetailRecepientTINSubmittedTypeCD);
                xmlWriter.WriteStartElement("RecipientPersonNm");
                xmlWriter.WriteElementString("PersonFirstNmLine", genericData.DetailRecepientPersonFirstNm);

                if (!string.IsNullOrEmpty(genericData.DetailRecepientPersonMiddleNm))
                    xmlWriter.WriteElementString("PersonMiddleNmLine", genericData.DetailRecepientPersonMiddleNm);

                xmlWriter.WriteElementString("PersonLastNmLine", genericData.DetailRecepientPersonLastNm);
                xmlWriter.WriteEndElement();
                m_validComp.Add("Person Name: " + genericData.DetailRecepientPersonFirstNm + " " + genericData.DetailRecepientPersonLastNm);
                m_validComp.Add("TIN: Withheld");
            }
            else
            {
                // Outside TIN type "1" the TIN and its type are still written. Type "2" adds a
                // business name, and any other type writes no name element and no summary name
                // line.
                xmlWriter.WriteElementString("TIN", genericData.DetailRecepientTIN);
                xmlWriter.WriteElementString("TINType", genericData.DetailRecepientTINSubmittedTypeCD);

                if (genericData.DetailRecepientTINSubmittedTypeCD == "1")
                {
                    xmlWriter.WriteStartElement("RecipientPersonNm");
                    xmlWriter.WriteElementString("PersonFirstNmLine", genericData.DetailRecepientPersonFirstNm);
                    if (genericData.DetailRecepientPersonMiddleNm != null)
                    {
                        xmlWriter.WriteElementString("PersonMiddleNmLine", genericData.DetailRecepientPersonMiddleNm);
                    }
                    xmlWriter.WriteElementString("PersonLastNmLine", genericData.DetailRecepientPersonLastNm);
                    xmlWriter.WriteEndElement();

                    // Summary lines show a placeholder instead of the TIN, so the real TIN is
                    // written only into the XML.
                    m_validComp.Add("Person Name: " + genericData.DetailRecepientPersonFirstNm + " " + genericData.DetailRecepientPersonLastNm);
                    m_validComp.Add("TIN: XXXXXXXXX");
                }
                else if (genericData.DetailRecepientTINSubmittedTypeCD == "2")
                {
                    xmlWriter.WriteStartElement("RecipientBusinessNm");
                    xmlWriter.WriteElementString("BusinessNameLine1Txt", genericData.DetailRecepientBusinessNameLineTxt1);
                    xmlWriter.WriteEndElement();
                    m_validComp.Add("Business Name: " + genericData.DetailRecepientBusinessNameLineTxt1);
                    m_validComp.Add("TIN: XXXXXXXXX");
                }
            }
           
            // The address is written for every TIN type and ends up inside Recipient.
            ComposeUSAddress(ref xmlWriter, genericData);

            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the recipient's US address inside RecipientUSAddress/USAddress. Unlike the issuer
        /// and transmitter addresses, the second line is skipped only when it equals the empty
        /// string, so a null value still produces the element.
        /// </summary>
        private void ComposeUSAddress(ref XmlTextWriter xmlWriter, GenericFormData current1099Gen)
        {
            xmlWriter.WriteStartElement("RecipientUSAddress");
            xmlWriter.WriteStartElement("USAddress");

            xmlWriter.WriteElementString("AddressLine1Txt", current1099Gen.DetailRecepientAddressLine1);
            if (current1099Gen.DetailRecepientAddressLine2 != "")
            {
                xmlWriter.WriteElementString("AddressLine2Txt", current1099Gen.DetailRecepientAddressLine2);
            }
            xmlWriter.WriteElementString("CityNm", current1099Gen.DetailRecepientCityNm);
            xmlWriter.WriteElementString("StateAbbreviationCd", current1099Gen.DetailRecepientStateAbbreviationCd);
            // The ZIP passes through validator.GetZip before it is written, while the other
            // address parts are written as stored.
            xmlWriter.WriteElementString("ZIPCd", validator.GetZip(current1099Gen.DetailRecepientZIPCd));

            xmlWriter.WriteEndElement();
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Asks the 1099-A processor for totals over the corrected record and writes its two total
        /// amounts. The processor receives the correction flags as arguments and the shared error
        /// list by ref.
        /// </summary>
        private void Compose1099ATotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099AData _1099address = _1099a.Process1099ATotalGrp_Correction(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1099A");
            xmlWriter.WriteElementString("TotalPrincipalBalanceDueAmt", _1099address.e1099A_TotalPrincipalBalanceDueAmt);
            xmlWriter.WriteElementString("TotalFairMarketValueAmt", _1099address.e1099A_TotalFairMarketValueAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Gets the shared recipient data and the 1099-A detail values, then writes the common
        /// recipient fields followed by the form fields. Generic data is fetched before the form
        /// data here, so anything the two calls add to m_err arrives in that order.
        /// </summary>
        private void Compose1099ADetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            GenericFormData _1099genData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);
            Form1099AData _1099address = _1099a.ProcessADetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);
            
            xmlWriter.WriteStartElement("Form1099A");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099genData);
            
            // The acquisition date and property description are optional and are skipped when null
            // or empty. The principal, fair market value and liability fields between them are
            // always written, even when empty.
            if (!string.IsNullOrEmpty(_1099address.e1099A_DetailAbandonmentOrAcquisitionDt))
            {
                xmlWriter.WriteElementString("AbandonmentOrAcquisitionDt", _1099address.e1099A_DetailAbandonmentOrAcquisitionDt);
            }
            xmlWriter.WriteElementString("PrincipalBalanceDueAmt", _1099address.e1099A_DetailPrincipalBalanceDueAmt);
            xmlWriter.WriteElementString("FairMarketValueAmt", _1099address.e1099A_DetailFairMarketValueAmt);
            xmlWriter.WriteElementString("BorrowerPersonallyLiableInd", _1099address.e1099A_DetailPersonallyLiableInd);
            if (!string.IsNullOrEmpty(_1099address.e1099A_DetailPropertyDesc1))
            {
                xmlWriter.WriteElementString("PropertyDesc", _1099address.e1099A_DetailPropertyDesc1);
            }
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the ten 1099-B total amounts in a fixed order, all unconditionally. The values
        /// come as strings from Process1099BTotalGrp_Corrected, which receives the correction flags
        /// and the error list.
        /// </summary>
        private void Compose1099BTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099BData _1099bTotal = _1099b.Process1099BTotalGrp_Corrected(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1099B");
            xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099bTotal.e1099B_TotalFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("TotalProceedsAmt", _1099bTotal.e1099B_TotalProceedsAmt);
            xmlWriter.WriteElementString("TotalCostOrOtherBasisAmt", _1099bTotal.e1099B_TotalCostOrOtherBasisAmt);
            xmlWriter.WriteElementString("TotalAccruedMarketDiscountAmt", _1099bTotal.e1099B_TotalAccruedMarketDiscountAmt);
            xmlWriter.WriteElementString("TotalNondeductibleWashSaleLossAmt", _1099bTotal.e1099B_TotalNondeductibleWashSaleLossAmt);
            xmlWriter.WriteElementString("TotalTYClosedContractProfitLossAmt", _1099bTotal.e1099B_TotalTYClosedContractProfitLossAmt);
            xmlWriter.WriteElementString("TotalPriorYrOpenCntrctProfitLossAmt", _1099bTotal.e1099B_TotalPriorYrOpenCntrctProfitLossAmt);
            xmlWriter.WriteElementString("TotalCYOpenCntrctProfitLossAmt", _1099bTotal.e1099B_TotalCYOpenCntrctProfitLossAmt);
            xmlWriter.WriteElementString("TotalCntrctAggregateProfitLossAmt", _1099bTotal.e1099B_TotalCntrctAggregateProfitLossAmt);
            xmlWriter.WriteElementString("TotalBarterAmt", _1099bTotal.e1099B_TotalBarterAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the common recipient fields, then the 1099-B detail values. Indicators and
        /// amounts are always written; the Form 8949 box code, the property description and both
        /// dates appear only when non-empty.
        /// </summary>
        private void Compose1099BDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            GenericFormData _1099genData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);
            Form1099BData _1099bDetails = _1099b.Process1099BDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1099B");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099genData);
            xmlWriter.WriteElementString("SecondTINNoticeInd", _1099bDetails.e1099B_DetailSecondTINNoticeInd);
            xmlWriter.WriteElementString("FATCAFilingRequirementInd", _1099bDetails.e1099B_DetailFATCAFilingRequirementInd);
            // Optional elements keep their place in the sequence when present, so reordering these
            // calls changes the element order in the file.
            if (!string.IsNullOrEmpty(_1099bDetails.e1099B_DetailForm8949ApplicableCheckboxCd))
            {
                xmlWriter.WriteElementString("Form8949ApplicableCheckboxCd", _1099bDetails.e1099B_DetailForm8949ApplicableCheckboxCd);
            }
            if (!string.IsNullOrEmpty(_1099bDetails.e1099B_DetailPropertyDesc))
            {
                xmlWriter.WriteElementString("PropertyDesc", _1099bDetails.e1099B_DetailPropertyDesc);
            }
            if (!string.IsNullOrEmpty(_1099bDetails.e1099B_DetailAcquiredDt))
            {
                xmlWriter.WriteElementString("AcquiredDt", _1099bDetails.e1099B_DetailAcquiredDt);
            }
            if (!string.IsNullOrEmpty(_1099bDetails.e1099B_DetailSoldOrDisposedDt))
            {
                xmlWriter.WriteElementString("SoldOrDisposedDt", _1099bDetails.e1099B_DetailSoldOrDisposedDt);
            }
            xmlWriter.WriteElementString("ProceedsAmt", _1099bDetails.e1099B_DetailProceedsAmt);
            xmlWriter.WriteElementString("CostOrOtherBasisAmt", _1099bDetails.e1099B_DetailCostOrOtherBasisAmt);
            xmlWriter.WriteElementString("AccruedMarketDiscountAmt", _1099bDetails.e1099B_DetailAccruedMarketDiscountAmt);
            xmlWriter.WriteElementString("NondeductibleWashSaleLossAmt", _1099bDetails.e1099B_DetailNondeductibleWashSaleLossAmt);
            xmlWriter.WriteElementString("ShortTermGainLossInd", _1099bDetails.e1099B_DetailShortTermGainLossInd);
            xmlWriter.WriteElementString("LongTermGainLossInd", _1099bDetails.e1099B_DetailLongTermGainLossInd);
            xmlWriter.WriteElementString("OrdinaryInd", _1099bDetails.e1099B_DetailOrdinaryInd);
            xmlWriter.WriteElementString("CollectiblesInd", _1099bDetails.e1099B_DetailCollectiblesInd);
            xmlWriter.WriteElementString("QOFInd", _1099bDetails.e1099B_DetailQOFInd);
            xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099bDetails.e1099B_DetailFederalIncomeTaxWithheldAmt);

            // The remaining indicators and contract amounts are written unconditionally, so an
            // empty value gives an empty element rather than a missing one.
            xmlWriter.WriteElementString("NoncoveredSecurityInd", _1099bDetails.e1099B_DetailNoncoveredSecurityInd);
            xmlWriter.WriteElementString("GrossProceedsInd", _1099bDetails.e1099B_DetailGrossProceedsInd);
            xmlWriter.WriteElementString("NetProceedsInd", _1099bDetails.e1099B_DetailNetProceedsInd);
            xmlWriter.WriteElementString("LossNotAllowedInd", _1099bDetails.e1099B_DetailLossNotAllowedInd);
            xmlWriter.WriteElementString("TYClosedContractProfitLossAmt", _1099bDetails.e1099B_DetailTYClosedContractProfitLossAmt);
            xmlWriter.WriteElementString("PriorYrOpenCntrctProfitLossAmt", _1099bDetails.e1099B_DetailPriorYrOpenCntrctProfitLossAmt);
            xmlWriter.WriteElementString("CYOpenCntrctProfitLossAmt", _1099bDetails.e1099B_DetailCYOpenCntrctProfitLossAmt);
            xmlWriter.WriteElementString("CntrctAggregateProfitLossAmt", _1099bDetails.e1099B_DetailCntrctAggregateProfitLossAmt);
            xmlWriter.WriteElementString("BasisReportedInd", _1099bDetails.e1099B_DetailBasisReportedInd);
            xmlWriter.WriteElementString("BarterAmt", _1099bDetails.e1099B_DetailBarterAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the three 1099-C totals. Each value goes through ToString before it is written,
        /// so the processor must supply non-null totals.
        /// </summary>
        private void Compose1099CTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099CData _1099cTotal = _1099c.Process1099CTotalGrp_Corrected(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1099C");
            xmlWriter.WriteElementString("TotalDebtDischargeAmt", _1099cTotal.e1099C_TotalDebtDischargeAmt.ToString());
            xmlWriter.WriteElementString("TotalInterestAmt", _1099cTotal.e1099C_TotalInterestAmt.ToString());
            xmlWriter.WriteElementString("TotalFairMarketValueAmt", _1099cTotal.e1099C_TotalFairMarketValueAmt.ToString());
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the common recipient fields, then the 1099-C values. The event date and debt
        /// description are optional, while the amounts, repayment indicator, event code and fair
        /// market value are always written.
        /// </summary>
        private void Compose1099CDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            GenericFormData _1099genData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);
            Form1099CData _1099cDetails = _1099c.Process1099CDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1099C");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099genData);
            if (!string.IsNullOrEmpty(_1099cDetails.e1099C_DetailIdentifiableEventDt))
            {
                xmlWriter.WriteElementString("IdentifiableEventDt", _1099cDetails.e1099C_DetailIdentifiableEventDt);
            }
            xmlWriter.WriteElementString("DebtDischargeAmt", _1099cDetails.e1099C_DetailDebtDischargeAmt);
            xmlWriter.WriteElementString("InterestAmt", _1099cDetails.e1099C_DetailInterestAmt);
            if (!string.IsNullOrEmpty(_1099cDetails.e1099C_DetailDebtDesc))
            {
                xmlWriter.WriteElementString("DebtDesc", _1099cDetails.e1099C_DetailDebtDesc);
            }
            xmlWriter.WriteElementString("DebtorLiableDebtRepaymentInd", _1099cDetails.e1099C_DetailDebtorLiableDebtRepaymentInd);
            xmlWriter.WriteElementString("IdentifiableEventCd", _1099cDetails.e1099C_DetailIdentifiableEventCd);
            xmlWriter.WriteElementString("FairMarketValueAmt", _1099cDetails.e1099C_DetailFairMarketValueAmt);
            
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the 1099-DIV totals. Only TotalForeignTaxesPaidAmt is optional and is omitted
        /// when null or empty; every other total is always written.
        /// </summary>
        private void Compose1099DIVTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            DivFormData _1099divTotal = _1099div.Process1099DivTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1099DIV");
            xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099divTotal.e1099DIV_TotalFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("TotalTotalOrdinaryDividendsAmt", _1099divTotal.e1099DIV_TotalTotalOrdinaryDividendsAmt);
            xmlWriter.WriteElementString("TotalQualifiedDividendsAmt", _1099divTotal.e1099DIV_TotalQualifiedDividendsAmt);
            xmlWriter.WriteElementString("TotalTotalCapitalDistributionsAmt", _1099divTotal.e1099DIV_TotalTotalCapitalDistributionsAmt);
            xmlWriter.WriteElementString("TotalUnrecapturedSection1250GainAmt", _1099divTotal.e1099DIV_TotalUnrecapturedSection1250GainAmt);
            xmlWriter.WriteElementString("TotalCapitalGainSect1202Amt", _1099divTotal.e1099DIV_TotalCapitalGainSect1202Amt);
            xmlWriter.WriteElementString("TotalCollectibles28PercentGainAmt", _1099divTotal.e1099DIV_TotalCollectibles28PercentGainAmt);
            xmlWriter.WriteElementString("TotalSection897OrdinaryDividendsAmt", _1099divTotal.e1099DIV_TotalSection897OrdinaryDividendsAmt);
            xmlWriter.WriteElementString("TotalSection897CapitalGainAmt", _1099divTotal.e1099DIV_TotalSection897CapitalGainAmt);
            xmlWriter.WriteElementString("TotalNondividendDistributionsAmt", _1099divTotal.e1099DIV_TotalNondividendDistributionsAmt);
            xmlWriter.WriteElementString("TotalSection199ADividendsAmt", _1099divTotal.e1099DIV_TotalSection199ADividendsAmt);
            xmlWriter.WriteElementString("TotalInvestmentExpenseAmt", _1099divTotal.e1099DIV_TotalInvestmentExpenseAmt);
            if (!string.IsNullOrEmpty(_1099divTotal.e1099DIV_TotalForeignTaxesPaidAmt))
            {
                xmlWriter.WriteElementString("TotalForeignTaxesPaidAmt", _1099divTotal.e1099DIV_TotalForeignTaxesPaidAmt);
            }
            xmlWriter.WriteElementString("TotalCashLiquidationDistriAmt", _1099divTotal.e1099DIV_TotalCashLiquidationDistriAmt);
            xmlWriter.WriteElementString("TotalNoncashLiquidationDistriAmt", _1099divTotal.e1099DIV_TotalNoncashLiquidationDistriAmt);
            xmlWriter.WriteElementString("TotalExemptInterestDividendsAmt", _1099divTotal.e1099DIV_TotalExemptInterestDividendsAmt);
            xmlWriter.WriteElementString("TotalPrivateActivityBondIntDivAmt", _1099divTotal.e1099DIV_TotalPrivateActivityBondIntDivAmt);
            
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the common recipient fields, then the 1099-DIV detail values. ForeignTaxesPaidAmt
        /// is always written here, but the country or possession code after it appears only when
        /// non-empty.
        /// </summary>
        private void Compose1099DivDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            GenericFormData _1099genData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);
            DivFormData _1099divDetails = _1099div.Process1099DIVDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1099DIV");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099genData);
            xmlWriter.WriteElementString("FATCAFilingRequirementInd", _1099divDetails.e1099DIV_DetailFATCAFilingRequirementInd);
            xmlWriter.WriteElementString("SecondTINNoticeInd", _1099divDetails.e1099DIV_DetailSecondTINNoticeInd);
            xmlWriter.WriteElementString("TotalOrdinaryDividendsAmt", _1099divDetails.e1099DIV_DetailTotalOrdinaryDividendsAmt);
            xmlWriter.WriteElementString("QualifiedDividendsAmt", _1099divDetails.e1099DIV_DetailQualifiedDividendsAmt);
            xmlWriter.WriteElementString("TotalCapitalDistributionsAmt", _1099divDetails.e1099DIV_DetailTotalCapitalDistributionsAmt);
            xmlWriter.WriteElementString("UnrecapturedSection1250GainAmt", _1099divDetails.e1099DIV_DetailUnrecapturedSection1250GainAmt);
            xmlWriter.WriteElementString("CapitalGainSect1202Amt", _1099divDetails.e1099DIV_DetailCapitalGainSect1202Amt);
            xmlWriter.WriteElementString("Collectibles28PercentGainAmt", _1099divDetails.e1099DIV_DetailCollectibles28PercentGainAmt);
            xmlWriter.WriteElementString("Section897OrdinaryDividendsAmt", _1099divDetails.e1099DIV_DetailSection897OrdinaryDividendsAmt);
            xmlWriter.WriteElementString("Section897CapitalGainAmt", _1099divDetails.e1099DIV_DetailSection897CapitalGainAmt);
            xmlWriter.WriteElementString("NondividendDistributionsAmt", _1099divDetails.e1099DIV_DetailNondividendDistributionsAmt);
            xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099divDetails.e1099DIV_DetailFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("Section199ADividendsAmt", _1099divDetails.e1099DIV_DetailSection199ADividendsAmt);
            xmlWriter.WriteElementString("InvestmentExpenseAmt", _1099divDetails.e1099DIV_DetailInvestmentExpenseAmt);
            xmlWriter.WriteElementString("ForeignTaxesPaidAmt", _1099divDetails.e1099DIV_DetailForeignTaxesPaidAmt);
            if (!string.IsNullOrEmpty(_1099divDetails.e1099DIV_DetailForeignCountryOrUSPossessionCd))
            {
                xmlWriter.WriteElementString("ForeignCountryOrUSPossessionCd", _1099divDetails.e1099DIV_DetailForeignCountryOrUSPossessionCd);
            }

            xmlWriter.WriteElementString("CashLiquidationDistriAmt", _1099divDetails.e1099DIV_DetailCashLiquidationDistriAmt);
            xmlWriter.WriteElementString("NoncashLiquidationDistriAmt", _1099divDetails.e1099DIV_DetailNoncashLiquidationDistriAmt);
            xmlWriter.WriteElementString("ExemptInterestDividendsAmt", _1099divDetails.e1099DIV_DetailExemptInterestDividendsAmt);
            xmlWriter.WriteElementString("PrivateActivityBondIntDivAmt", _1099divDetails.e1099DIV_DetailPrivateActivityBondIntDivAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes all twelve 1099-INT totals unconditionally, in the order listed.
        /// </summary>
        private void Compose1099INTTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099IntRecord _1099intTotal = _1099int.Process1099INTTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1099INT");
            xmlWriter.WriteElementString("TotalInterestIncomeAmt", _1099intTotal.e1099INT_TotalInterestIncomeAmt);
            xmlWriter.WriteElementString("TotalEarlyWithdrawalPenaltyAmt", _1099intTotal.e1099INT_TotalEarlyWithdrawalPenaltyAmt);
            xmlWriter.WriteElementString("TotalUSSavingsBondsTreasObligIntAmt", _1099intTotal.e1099INT_TotalUSSavingsBondsTreasObligIntAmt);
            xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099intTotal.e1099INT_TotalFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("TotalInvestmentExpenseAmt", _1099intTotal.e1099INT_TotalInvestmentExpenseAmt);
            xmlWriter.WriteElementString("TotalForeignTaxesPaidAmt", _1099intTotal.e1099INT_TotalForeignTaxesPaidAmt);
            xmlWriter.WriteElementString("TotalTaxExemptInterestAmt", _1099intTotal.e1099INT_TotalTaxExemptInterestAmt);
            xmlWriter.WriteElementString("TotalSpcfdPrvtActyBondInterestAmt", _1099intTotal.e1099INT_TotalSpcfdPrvtActyBondInterestAmt);
            xmlWriter.WriteElementString("TotalMarketDiscountAmt", _1099intTotal.e1099INT_TotalMarketDiscountAmt);
            xmlWriter.WriteElementString("TotalBondPremiumAmt", _1099intTotal.e1099INT_TotalBondPremiumAmt);
            xmlWriter.WriteElementString("TotalTreasuryObligBondPremiumAmt", _1099intTotal.e1099INT_TotalTreasuryObligBondPremiumAmt);
            xmlWriter.WriteElementString("TotalTaxExemptBondPremiumAmt", _1099intTotal.e1099INT_TotalTaxExemptBondPremiumAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the common recipient fields, then fourteen unconditional 1099-INT fields: two
        /// indicators followed by twelve amounts that match the totals section.
        /// </summary>
        private void Compose1099INTDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            GenericFormData _1099genData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);
            Form1099IntRecord _1099intDetails = _1099int.Process1099INTDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);
            
            xmlWriter.WriteStartElement("Form1099INT");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099genData);
            xmlWriter.WriteElementString("SecondTINNoticeInd", _1099intDetails.e1099INT_DetailSecondTINNoticeInd);
            xmlWriter.WriteElementString("FATCAFilingRequirementInd", _1099intDetails.e1099INT_DetailFATCAFilingRequirementInd);
            xmlWriter.WriteElementString("InterestIncomeAmt", _1099intDetails.e1099INT_DetailInterestIncomeAmt);
            xmlWriter.WriteElementString("EarlyWithdrawalPenaltyAmt", _1099intDetails.e1099INT_DetailEarlyWithdrawalPenaltyAmt);
            xmlWriter.WriteElementString("USSavingsBondsTreasObligIntAmt", _1099intDetails.e1099INT_DetailUSSavingsBondsTreasObligIntAmt);
            xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099intDetails.e1099INT_DetailFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("InvestmentExpenseAmt", _1099intDetails.e1099INT_DetailInvestmentExpenseAmt);
            xmlWriter.WriteElementString("ForeignTaxesPaidAmt", _1099intDetails.e1099INT_DetailForeignTaxesPaidAmt);
            xmlWriter.WriteElementString("TaxExemptInterestAmt", _1099intDetails.e1099INT_DetailTaxExemptInterestAmt);
            xmlWriter.WriteElementString("SpcfdPrvtActyBondInterestAmt", _1099intDetails.e1099INT_DetailSpcfdPrvtActyBondInterestAmt);
            xmlWriter.WriteElementString("MarketDiscountAmt", _1099intDetails.e1099INT_DetailMarketDiscountAmt);
            xmlWriter.WriteElementString("BondPremiumAmt", _1099intDetails.e1099INT_DetailBondPremiumAmt);
            xmlWriter.WriteElementString("TreasuryObligBondPremiumAmt", _1099intDetails.e1099INT_DetailTreasuryObligBondPremiumAmt);
            xmlWriter.WriteElementString("TaxExemptBondPremiumAmt", _1099intDetails.e1099INT_DetailTaxExemptBondPremiumAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the withholding, gross and card-not-present totals, plus one total for each
        /// calendar month from January through December, all unconditionally.
        /// </summary>
        private void Compose1099KTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099KData _1099kTotal = _1099k.Process1099KTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1099K");
            xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099kTotal.e1099K_TotalFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("TotalGrossAmt", _1099kTotal.e1099K_TotalGrossAmt);
            xmlWriter.WriteElementString("TotalCardNotPresentTransAmt", _1099kTotal.e1099K_TotalCardNotPresentTransAmt);
            xmlWriter.WriteElementString("TotalJanuaryAmt", _1099kTotal.e1099K_TotalJanuaryAmt);
            xmlWriter.WriteElementString("TotalFebruaryAmt", _1099kTotal.e1099K_TotalFebruaryAmt);
            xmlWriter.WriteElementString("TotalMarchAmt", _1099kTotal.e1099K_TotalMarchAmt);
            xmlWriter.WriteElementString("TotalAprilAmt", _1099kTotal.e1099K_TotalAprilAmt);
            xmlWriter.WriteElementString("TotalMayAmt", _1099kTotal.e1099K_TotalMayAmt);
            xmlWriter.WriteElementString("TotalJuneAmt", _1099kTotal.e1099K_TotalJuneAmt);
            xmlWriter.WriteElementString("TotalJulyAmt", _1099kTotal.e1099K_TotalJulyAmt);
            xmlWriter.WriteElementString("TotalAugustAmt", _1099kTotal.e1099K_TotalAugustAmt);
            xmlWriter.WriteElementString("TotalSeptemberAmt", _1099kTotal.e1099K_TotalSeptemberAmt);
            xmlWriter.WriteElementString("TotalOctoberAmt", _1099kTotal.e1099K_TotalOctoberAmt);
            xmlWriter.WriteElementString("TotalNovemberAmt", _1099kTotal.e1099K_TotalNovemberAmt);
            xmlWriter.WriteElementString("TotalDecemberAmt", _1099kTotal.e1099K_TotalDecemberAmt);
            
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the common recipient fields, four filer-type indicators, the PSE name and phone
        /// when present, the amounts, the optional merchant category and transaction count, the
        /// withholding, and the twelve monthly amounts.
        /// </summary>
        private void Compose1099KDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            GenericFormData _1099genData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);
            Form1099KData _1099kDetails = _1099k.Process1099KDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);
            
            xmlWriter.WriteStartElement("Form1099K");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099genData);
            xmlWriter.WriteElementString("PSEInd", _1099kDetails.e1099K_DetailPSEInd);
            xmlWriter.WriteElementString("EPFOrOtherThirdPartyInd", _1099kDetails.e1099K_DetailEPFOrOtherThirdPartyInd);
            xmlWriter.WriteElementString("PaymentCardInd", _1099kDetails.e1099K_DetailPaymentCardInd);
            xmlWriter.WriteElementString("ThirdPartyNetworkInd", _1099kDetails.e1099K_DetailThirdPartyNetworkInd);

            // The PSE name and phone are checked separately, so either one may appear without the
            // other.
            if (!string.IsNullOrEmpty(_1099kDetails.e1099K_DetailPSENm))
            {
                xmlWriter.WriteElementString("PSENm", _1099kDetails.e1099K_DetailPSENm);
            }
            if (!string.IsNullOrEmpty(_1099kDetails.e1099K_DetailPSEPhoneNum))
            {
                xmlWriter.WriteElementString("PSEPhoneNum", _1099kDetails.e1099K_DetailPSEPhoneNum);
            }

            xmlWriter.WriteElementString("SecondTINNoticeInd", _1099kDetails.e1099K_DetailSecondTINNoticeInd);
            xmlWriter.WriteElementString("GrossAmt", _1099kDetails.e1099K_DetailGrossAmt);
            xmlWriter.WriteElementString("CardNotPresentTransAmt", _1099kDetails.e1099K_DetailCardNotPresentTransAmt);

            // The merchant category code and the transaction count are each written only when
            // non-empty.
            if (!string.IsNullOrEmpty(_1099kDetails.e1099K_DetailMerchantCategoryCd))
            {
                xmlWriter.WriteElementString("MerchantCategoryCd", _1099kDetails.e1099K_DetailMerchantCategoryCd);
            }
            if (!string.IsNullOrEmpty(_1099kDetails.e1099K_DetailPaymentTransactionCnt))
            {
                xmlWriter.WriteElementString("PaymentTransactionCnt", _1099kDetails.e1099K_DetailPaymentTransactionCnt);
            }
                
            xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099kDetails.e1099K_DetailFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("JanuaryAmt", _1099kDetails.e1099K_DetailJanuaryAmt);
            xmlWriter.WriteElementString("FebruaryAmt", _1099kDetails.e1099K_DetailFebruaryAmt);
            xmlWriter.WriteElementString("MarchAmt", _1099kDetails.e1099K_DetailMarchAmt);
            xmlWriter.WriteElementString("AprilAmt", _1099kDetails.e1099K_DetailAprilAmt);
            xmlWriter.WriteElementString("MayAmt", _1099kDetails.e1099K_DetailMayAmt);
            xmlWriter.WriteElementString("JuneAmt", _1099kDetails.e1099K_DetailJuneAmt);
            xmlWriter.WriteElementString("JulyAmt", _1099kDetails.e1099K_DetailJulyAmt);
            xmlWriter.WriteElementString("AugustAmt", _1099kDetails.e1099K_DetailAugustAmt);
            xmlWriter.WriteElementString("SeptemberAmt", _1099kDetails.e1099K_DetailSeptemberAmt);
            xmlWriter.WriteElementString("OctoberAmt", _1099kDetails.e1099K_DetailOctoberAmt);
            xmlWriter.WriteElementString("NovemberAmt", _1099kDetails.e1099K_DetailNovemberAmt);
            xmlWriter.WriteElementString("DecemberAmt", _1099kDetails.e1099K_DetailDecemberAmt);
                
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the twelve 1099-MISC totals unconditionally.
        /// </summary>
        private void Compose1099MISCTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            MiscFormData _1099miscTotal = _1099misc.Process1099MISCTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1099MISC");
            xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099miscTotal.e1099MISC_TotalFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("TotalRentAmt", _1099miscTotal.e1099MISC_TotalRentAmt);
            xmlWriter.WriteElementString("TotalRoyaltyAmt", _1099miscTotal.e1099MISC_TotalRoyaltyAmt);
            xmlWriter.WriteElementString("TotalOtherIncomeAmt", _1099miscTotal.e1099MISC_TotalOtherIncomeAmt);
            xmlWriter.WriteElementString("TotalFishingBoatProceedsAmt", _1099miscTotal.e1099MISC_TotalFishingBoatProceedsAmt);
            xmlWriter.WriteElementString("TotalMedicalHealthCarePaymentsAmt", _1099miscTotal.e1099MISC_TotalMedicalHealthCarePaymentsAmt);
            xmlWriter.WriteElementString("TotalSubstitutePaymentsAmt", _1099miscTotal.e1099MISC_TotalSubstitutePaymentsAmt);
            xmlWriter.WriteElementString("TotalCropInsuranceProceedsAmt", _1099miscTotal.e1099MISC_TotalCropInsuranceProceedsAmt);
            xmlWriter.WriteElementString("TotalAttorneyGrossProceedsPaidAmt", _1099miscTotal.e1099MISC_TotalAttorneyGrossProceedsPaidAmt);
            xmlWriter.WriteElementString("TotalFishPurchasedForResaleAmt", _1099miscTotal.e1099MISC_TotalFishPurchasedForResaleAmt);
            xmlWriter.WriteElementString("TotalSection409ADeferralsAmt", _1099miscTotal.e1099MISC_TotalSection409ADeferralsAmt);
            xmlWriter.WriteElementString("TotalNonqlfyDeferredCompensationAmt", _1099miscTotal.e1099MISC_TotalNonqlfyDeferredCompensationAmt);
            
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Here the form values are fetched before the generic recipient data, the reverse of the
        /// 1099-A through 1099-K writers, so anything the two calls add to m_err arrives in the
        /// opposite order. All fifteen fields after the common block are unconditional.
        /// </summary>
        private void Compose1099MISCDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            MiscFormData _1099miscDetails = _1099misc.Process1099MISCDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);
            GenericFormData _1099genData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);
            xmlWriter.WriteStartElement("Form1099MISC");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099genData);
            xmlWriter.WriteElementString("SecondTINNoticeInd", _1099miscDetails.e1099MISC_DetailSecondTINNoticeInd);
            xmlWriter.WriteElementString("FATCAFilingRequirementInd", _1099miscDetails.e1099MISC_DetailFATCAFilingRequirementInd);
            xmlWriter.WriteElementString("RentAmt", _1099miscDetails.e1099MISC_DetailRentAmt);
            xmlWriter.WriteElementString("RoyaltyAmt", _1099miscDetails.e1099MISC_DetailRoyaltyAmt);
            xmlWriter.WriteElementString("OtherIncomeAmt", _1099miscDetails.e1099MISC_DetailOtherIncomeAmt);
            xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099miscDetails.e1099MISC_DetailFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("FishingBoatProceedsAmt", _1099miscDetails.e1099MISC_DetailFishingBoatProceedsAmt);
            xmlWriter.WriteElementString("MedicalHealthCarePaymentsAmt", _1099miscDetails.e1099MISC_DetailMedicalHealthCarePaymentsAmt);
            xmlWriter.WriteElementString("DirectSaleAboveThresholdInd", _1099miscDetails.e1099MISC_DetailDirectSaleAboveThresholdInd);
            xmlWriter.WriteElementString("SubstitutePaymentsAmt", _1099miscDetails.e1099MISC_DetailSubstitutePaymentsAmt);
            xmlWriter.WriteElementString("CropInsuranceProceedsAmt", _1099miscDetails.e1099MISC_DetailCropInsuranceProceedsAmt);
            xmlWriter.WriteElementString("AttorneyGrossProceedsPaidAmt", _1099miscDetails.e1099MISC_DetailAttorneyGrossProceedsPaidAmt);
            xmlWriter.WriteElementString("FishPurchasedForResaleAmt", _1099miscDetails.e1099MISC_DetailFishPurchasedForResaleAmt);
            xmlWriter.WriteElementString("Section409ADeferralsAmt", _1099miscDetails.e1099MISC_DetailSection409ADeferralsAmt);
            xmlWriter.WriteElementString("NonqlfyDeferredCompensationAmt", _1099miscDetails.e1099MISC_DetailNonqlfyDeferredCompensationAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the three 1099-NEC totals unconditionally.
        /// </summary>
        private void Compose1099NECTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099NecData _1099necTotal = _1099nec.Process1099NECTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1099NEC");
            xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099necTotal.e1099NEC_TotalFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("TotalNonemployeeCompensationAmt", _1099necTotal.e1099NEC_TotalNonemployeeCompensationAmt);
            xmlWriter.WriteElementString("TotalExcessParachutePaymentAmt", _1099necTotal.e1099NEC_TotalExcessParachutePaymentAmt);

            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Fetches the form values, then the generic recipient data, and writes the common block
        /// followed by five 1099-NEC fields, none of them optional.
        /// </summary>
        private void Compose1099NECDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099NecData _1099necDetails = _1099nec.Process1099NECDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);
            GenericFormData _1099genData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("Form1099NEC");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099genData);
            xmlWriter.WriteElementString("SecondTINNoticeInd", _1099necDetails.e1099NEC_DetailSecondTINNoticeInd);
            xmlWriter.WriteElementString("NonemployeeCompensationAmt", _1099necDetails.e1099NEC_DetailNonemployeeCompensationAmt);
            xmlWriter.WriteElementString("DirectSaleAboveThresholdInd", _1099necDetails.e1099NEC_DetailDirectSaleAboveThresholdInd);
            xmlWriter.WriteElementString("ExcessParachutePaymentAmt", _1099necDetails.e1099NEC_DetailExcessParachutePaymentAmt);
            xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099necDetails.e1099NEC_DetailFederalIncomeTaxWithheldAmt);

            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the ten 1099-OID totals unconditionally.
        /// </summary>
        private void Compose1099OIDTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            OidFormData _1099oidTotal = _1099oid.Process1099OIDTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1099OID");
            xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099oidTotal.e1099OID_TotalFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("TotalOriginalIssueDiscountAmt", _1099oidTotal.e1099OID_TotalOriginalIssueDiscountAmt);
            xmlWriter.WriteElementString("TotalOtherPeriodicInterestAmt", _1099oidTotal.e1099OID_TotalOtherPeriodicInterestAmt);
            xmlWriter.WriteElementString("TotalEarlyWithdrawalPenaltyAmt", _1099oidTotal.e1099OID_TotalEarlyWithdrawalPenaltyAmt);
            xmlWriter.WriteElementString("TotalMarketDiscountAmt", _1099oidTotal.e1099OID_TotalMarketDiscountAmt);
            xmlWriter.WriteElementString("TotalAcquisitionPremiumAmt", _1099oidTotal.e1099OID_TotalAcquisitionPremiumAmt);
            xmlWriter.WriteElementString("TotalTreasuryObligationOIDAmt", _1099oidTotal.e1099OID_TotalTreasuryObligationOIDAmt);
            xmlWriter.WriteElementString("TotalInvestmentExpenseAmt", _1099oidTotal.e1099OID_TotalInvestmentExpenseAmt);
            xmlWriter.WriteElementString("TotalBondPremiumAmt", _1099oidTotal.e1099OID_TotalBondPremiumAmt);
            xmlWriter.WriteElementString("TotalTaxExemptOIDAmt", _1099oidTotal.e1099OID_TotalTaxExemptOIDAmt);
            
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the common recipient fields, then the 1099-OID values. Only the CUSIP number or
        /// obligation description is optional; every indicator and amount is always written.
        /// </summary>
        private void Compose1099OIDDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            OidFormData _1099oidDetails = _1099oid.Process1099OIDDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);
            GenericFormData _1099genData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("Form1099OID");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099genData);
            xmlWriter.WriteElementString("SecondTINNoticeInd", _1099oidDetails.e1099OID_DetailSecondTINNoticeInd);
            xmlWriter.WriteElementString("FATCAFilingRequirementInd", _1099oidDetails.e1099OID_DetailFATCAFilingRequirementInd);
            xmlWriter.WriteElementString("OriginalIssueDiscountAmt", _1099oidDetails.e1099OID_DetailOriginalIssueDiscountAmt);
            xmlWriter.WriteElementString("OtherPeriodicInterestAmt", _1099oidDetails.e1099OID_DetailOtherPeriodicInterestAmt);
            xmlWriter.WriteElementString("EarlyWithdrawalPenaltyAmt", _1099oidDetails.e1099OID_DetailEarlyWithdrawalPenaltyAmt);
            xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099oidDetails.e1099OID_DetailFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("MarketDiscountAmt", _1099oidDetails.e1099OID_DetailMarketDiscountAmt);
            xmlWriter.WriteElementString("AcquisitionPremiumAmt", _1099oidDetails.e1099OID_DetailAcquisitionPremiumAmt);
            if (!string.IsNullOrEmpty(_1099oidDetails.e1099OID_DetailCUSIPNumberOrObligationDesc))
            {
                xmlWriter.WriteElementString("CUSIPNumberOrObligationDesc", _1099oidDetails.e1099OID_DetailCUSIPNumberOrObligationDesc);
            }
            xmlWriter.WriteElementString("TreasuryObligationOIDAmt", _1099oidDetails.e1099OID_DetailTreasuryObligationOIDAmt);
            xmlWriter.WriteElementString("InvestmentExpenseAmt", _1099oidDetails.e1099OID_DetailInvestmentExpenseAmt);
            xmlWriter.WriteElementString("BondPremiumAmt", _1099oidDetails.e1099OID_DetailBondPremiumAmt);
            xmlWriter.WriteElementString("TaxExemptOIDAmt", _1099oidDetails.e1099OID_DetailTaxExemptOIDAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the three 1099-Q totals: gross distribution, earnings and basis.
        /// </summary>
        private void Compose1099QTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099QRecord _1099qTotal = _1099q.Process1099QTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1099Q");
            xmlWriter.WriteElementString("TotalGrossDistributionAmt", _1099qTotal.e1099Q_TotalGrossDistributionAmt);
            xmlWriter.WriteElementString("TotalEarningsAmt", _1099qTotal.e1099Q_TotalEarningsAmt);
            xmlWriter.WriteElementString("TotalBasisAmt", _1099qTotal.e1099Q_TotalBasisAmt);

            xmlWriter.WriteEndElement();
        }


        /// <summary>
        /// Writes the common recipient fields, then three 1099-Q amounts and six indicators, all
        /// unconditionally.
        /// </summary>
        private void Compose1099QDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099QRecord _1099qDetails = _1099q.Process1099QDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);
            GenericFormData _1099genData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("Form1099Q");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099genData);
  
            xmlWriter.WriteElementString("GrossDistributionAmt", _1099qDetails.e1099Q_DetailGrossDistributionAmt);
            xmlWriter.WriteElementString("EarningsAmt", _1099qDetails.e1099Q_EarningsAmt);
            xmlWriter.WriteElementString("BasisAmt", _1099qDetails.e1099Q_DetailBasisAmt);

            xmlWriter.WriteElementString("TrusteeToTrusteeTransferInd", _1099qDetails.e1099Q_DetailTrusteeToTrusteeTransferInd);
            xmlWriter.WriteElementString("QTPToRothIRATransferInd", _1099qDetails.e1099Q_DetailQTPToRothIRATransferInd);
            xmlWriter.WriteElementString("DistriFromPrivateQTPInd", _1099qDetails.e1099Q_DetailDistriFromPrivateQTPInd);
            xmlWriter.WriteElementString("DistriFromStateQTPInd", _1099qDetails.e1099Q_DetailDistriFromStateQTPInd);
            xmlWriter.WriteElementString("DistriFromCoverdellESAInd", _1099qDetails.e1099Q_DetailDistriFromCoverdellESAInd);
            xmlWriter.WriteElementString("NotDesignatedBeneficiaryInd", _1099qDetails.e1099Q_DetailNotDesignatedBeneficiaryInd);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the nine 1099-R totals unconditionally.
        /// </summary>
        private void Compose1099RTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099RData _1099rTotal = _1099r.Process1099RTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1099R");
            xmlWriter.WriteElementString("TotalFederalIncomeTaxWithheldAmt", _1099rTotal.e1099R_TotalFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("TotalGrossDistributionAmt", _1099rTotal.e1099R_TotalGrossDistributionAmt);
            xmlWriter.WriteElementString("TotalTaxableAmt", _1099rTotal.e1099R_TotalTaxableAmt);
            xmlWriter.WriteElementString("TotalCapitalGainAmt", _1099rTotal.e1099R_TotalCapitalGainAmt);
            xmlWriter.WriteElementString("TotalEmployeeContributionsAmt", _1099rTotal.e1099R_TotalEmployeeContributionsAmt);
            xmlWriter.WriteElementString("TotalNetUnrlzdSecuritiesApprcnAmt", _1099rTotal.e1099R_TotalNetUnrlzdSecuritiesApprcnAmt);
            xmlWriter.WriteElementString("TotalOtherDistributionAmt", _1099rTotal.e1099R_TotalOtherDistributionAmt);
            xmlWriter.WriteElementString("TotalTotalEmployeeContributionsAmt", _1099rTotal.e1099R_TotalTotalEmployeeContributionsAmt);
            xmlWriter.WriteElementString("TotalIRRAllocatedAmt", _1099rTotal.e1099R_TotalIRRAllocatedAmt);

            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the common recipient fields, then the 1099-R values. The distribution code, both
        /// distribution percentages, the designated Roth first year and the payment date are
        /// optional; everything else is always written.
        /// </summary>
        private void Compose1099RDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099RData _1099rDetails = _1099r.Process1099RDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);
            GenericFormData _1099genData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("Form1099R");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099genData);
            xmlWriter.WriteElementString("GrossDistributionAmt", _1099rDetails.e1099R_DetailGrossDistributionAmt);
            xmlWriter.WriteElementString("TaxableAmt", _1099rDetails.e1099R_DetailTaxableAmt);
            xmlWriter.WriteElementString("TxblAmountNotDeterminedInd", _1099rDetails.e1099R_DetailTxblAmountNotDeterminedInd);
            xmlWriter.WriteElementString("TotalDistributionInd", _1099rDetails.e1099R_DetailTotalDistributionInd);
            xmlWriter.WriteElementString("CapitalGainAmt", _1099rDetails.e1099R_DetailCapitalGainAmt);
            xmlWriter.WriteElementString("FederalIncomeTaxWithheldAmt", _1099rDetails.e1099R_DetailFederalIncomeTaxWithheldAmt);
            xmlWriter.WriteElementString("EmployeeContributionsAmt", _1099rDetails.e1099R_DetailEmployeeContributionsAmt);
            xmlWriter.WriteElementString("NetUnrlzdSecuritiesApprcnAmt", _1099rDetails.e1099R_DetailNetUnrlzdSecuritiesApprcnAmt);
            if (!string.IsNullOrEmpty(_1099rDetails.e1099R_DetailForm1099RDistributionCd))
            {
                xmlWriter.WriteElementString("Form1099RDistributionCd", _1099rDetails.e1099R_DetailForm1099RDistributionCd);
            }
            xmlWriter.WriteElementString("IRASEPSIMPLEInd", _1099rDetails.e1099R_DetailIRASEPSIMPLEInd);
            xmlWriter.WriteElementString("OtherDistributionAmt", _1099rDetails.e1099R_DetailOtherDistributionAmt);
            // Each percentage is checked on its own, so a record may carry one percentage without
            // the other.
            if (!string.IsNullOrEmpty(_1099rDetails.e1099R_DetailRcpntOthDistributionPct))
            {
                xmlWriter.WriteElementString("RcpntOthDistributionPct", _1099rDetails.e1099R_DetailRcpntOthDistributionPct);
            }
            if (!string.IsNullOrEmpty(_1099rDetails.e1099R_DetailRcpntTotalDistributionPct))
            {
                xmlWriter.WriteElementString("RcpntTotalDistributionPct", _1099rDetails.e1099R_DetailRcpntTotalDistributionPct);
            }
            xmlWriter.WriteElementString("TotalEmployeeContributionsAmt", _1099rDetails.e1099R_DetailTotalEmployeeContributionsAmt);
            xmlWriter.WriteElementString("IRRAllocatedAmt", _1099rDetails.e1099R_DetailIRRAllocatedAmt);
            if (!string.IsNullOrEmpty(_1099rDetails.e1099R_DetailDesignatedROTHAcctFirstYr))
            {
                xmlWriter.WriteElementString("DesignatedROTHAcctFirstYr", _1099rDetails.e1099R_DetailDesignatedROTHAcctFirstYr);
            }
            xmlWriter.WriteElementString("FATCAFilingRequirementInd", _1099rDetails.e1099R_DetailFATCAFilingRequirementInd);
            if (!string.IsNullOrEmpty(_1099rDetails.e1099R_DetailPaymentDt))
            {
                xmlWriter.WriteElementString("PaymentDt", _1099rDetails.e1099R_DetailPaymentDt);
            }
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the two 1099-S totals, gross proceeds and the buyer's real estate tax.
        /// </summary>
        private void Compose1099STotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099SData _1099sTotal = _1099s.Process1099STotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1099S");
            xmlWriter.WriteElementString("TotalGrossProceedsAmt", _1099sTotal.e1099S_TotalGrossProceedsAmt);
            xmlWriter.WriteElementString("TotalBuyerRealEstateTaxAmt", _1099sTotal.e1099S_TotalBuyerRealEstateTaxAmt);
            
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the common recipient fields, then the 1099-S values. The closing date and the
        /// address or legal description are optional, while the proceeds, both transferor
        /// indicators and the tax amount are always written.
        /// </summary>
        private void Compose1099SDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099SData _1099sDetails = _1099s.Process1099SDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);
            GenericFormData _1099genData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("Form1099S");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099genData);
            if (!string.IsNullOrEmpty(_1099sDetails.e1099S_DetailClosingDt))
            {
                xmlWriter.WriteElementString("ClosingDt", _1099sDetails.e1099S_DetailClosingDt);
            }
            xmlWriter.WriteElementString("TotalGrossProceedsAmt", _1099sDetails.e1099S_DetailTotalGrossProceedsAmt);
            if (!string.IsNullOrEmpty(_1099sDetails.e1099S_DetailAddressOrLegalDesc))
            {
                xmlWriter.WriteElementString("AddressOrLegalDesc", _1099sDetails.e1099S_DetailAddressOrLegalDesc);
            }
            xmlWriter.WriteElementString("TransferorRcvdConsiderationInd", _1099sDetails.e1099S_DetailTransferorRcvdConsiderationInd);
            xmlWriter.WriteElementString("TransferorForeignPersonInd", _1099sDetails.e1099S_DetailTransferorForeignPersonInd);
            xmlWriter.WriteElementString("BuyerRealEstateTaxAmt", _1099sDetails.e1099S_DetailBuyerRealEstateTaxAmt);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the three 1099-SA totals unconditionally.
        /// </summary>
        private void Compose1099SATotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099SAData _1099saTotal = _1099sa.Process1099SATotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1099SA");
            xmlWriter.WriteElementString("TotalGrossDistributionAmt", _1099saTotal.e1099SA_TotalGrossDistributionAmt);
            xmlWriter.WriteElementString("TotalExcessContributionsEarningsAmt", _1099saTotal.e1099SA_TotalExcessContributionsEarningsAmt);
            xmlWriter.WriteElementString("TotalFMVOnDateOfDeathAmt", _1099saTotal.e1099SA_TotalFMVOnDateOfDeathAmt);

            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the common recipient fields, then the 1099-SA values. Only the distribution code
        /// is optional; the three account-type indicators are always written.
        /// </summary>
        private void Compose1099SADetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1099SAData _1099saDetails = _1099sa.Process1099SADetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);
            GenericFormData _1099genData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("Form1099SA");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099genData);
            xmlWriter.WriteElementString("GrossDistributionAmt", _1099saDetails.e1099SA_DetailGrossDistributionAmt);
            xmlWriter.WriteElementString("ExcessContributionsEarningsAmt", _1099saDetails.e1099SA_DetailExcessContributionsEarningsAmt);
            if (!string.IsNullOrEmpty(_1099saDetails.e1099SA_DetailForm1099SADistributionCd))
            {
                xmlWriter.WriteElementString("Form1099SADistributionCd", _1099saDetails.e1099SA_DetailForm1099SADistributionCd);
            }
            xmlWriter.WriteElementString("FMVOnDateOfDeathAmt", _1099saDetails.e1099SA_DetailFMVOnDateOfDeathAmt);
            xmlWriter.WriteElementString("HSAInd", _1099saDetails.e1099SA_DetailHSAInd);
            xmlWriter.WriteElementString("ArcherMSAInd", _1099saDetails.e1099SA_DetailArcherMSAInd);
            xmlWriter.WriteElementString("MAMSAInd", _1099saDetails.e1099SA_DetailMAMSAInd);
            
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the five 1098 totals unconditionally.
        /// </summary>
        private void Compose1098TotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1098Data _1098Total = _1098.Process1098TotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1098");
            xmlWriter.WriteElementString("TotalMortgageInterestReceivedAmt", _1098Total.e1098_TotalMortgageInterestReceivedAmt);
            xmlWriter.WriteElementString("TotalOutstandingMortgPrincipalAmt", _1098Total.e1098_TotalOutstandingMortgPrincipalAmt);
            xmlWriter.WriteElementString("TotalOverpaidInterestRefundAmt", _1098Total.e1098_TotalOverpaidInterestRefundAmt);
            xmlWriter.WriteElementString("TotalMortgageInsurancePremiumsAmt", _1098Total.e1098_TotalMortgageInsurancePremiumsAmt);
            xmlWriter.WriteElementString("TotalPrinResPurchasePointsPaidAmt", _1098Total.e1098_TotalPrinResPurchasePointsPaidAmt);
            
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the common recipient fields, the 1098 amounts, a property block chosen by an
        /// indicator value, and the optional property count and other text.
        /// </summary>
        private void Compose1098Details(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1098Data _1098Details = _1098.Process1098Details(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);
            GenericFormData _1099genData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("Form1098");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099genData);
            xmlWriter.WriteElementString("MortgageInterestReceivedAmt", _1098Details.e1098_DetailMortgageInterestReceivedAmt);
            xmlWriter.WriteElementString("OutstandingMortgPrincipalAmt", _1098Details.e1098_DetailOutstandingMortgPrincipalAmt);
            // The origination date is always written, even when empty.
            xmlWriter.WriteElementString("MortgageOriginationDt", _1098Details.e1098_DetailMortgageOriginationDt);
            xmlWriter.WriteElementString("OverpaidInterestRefundAmt", _1098Details.e1098_DetailOverpaidInterestRefundAmt);
            xmlWriter.WriteElementString("MortgageInsurancePremiumsAmt", _1098Details.e1098_DetailMortgageInsurancePremiumsAmt);
            xmlWriter.WriteElementString("PrinResPurchasePointsPaidAmt", _1098Details.e1098_DetailPrinResPurchasePointsPaidAmt);
            // Indicator "0" writes the indicator and, when present, a property description. "1"
            // writes the indicator and a full property address. Any other value writes neither, so
            // PropertiesSecuringMortgageInd is then missing; the element takes its value from
            // PropAddrSameBorrowerAddrInd.
            if (_1098Details.e1098_DetailPropAddrSameBorrowerAddrInd == "0")
            {
                xmlWriter.WriteElementString("PropertiesSecuringMortgageInd", _1098Details.e1098_DetailPropAddrSameBorrowerAddrInd);
                if (!string.IsNullOrEmpty(_1098Details.e1098_DetailPropertyDesc))
                {
                    xmlWriter.WriteElementString("PropertyDesc", _1098Details.e1098_DetailPropertyDesc);
                }

            }
            else if (_1098Details.e1098_DetailPropAddrSameBorrowerAddrInd == "1")
            {
                xmlWriter.WriteElementString("PropertiesSecuringMortgageInd", _1098Details.e1098_DetailPropAddrSameBorrowerAddrInd);
                xmlWriter.WriteStartElement("PropertyAddress");
                xmlWriter.WriteStartElement("USAddress");
                xmlWriter.WriteElementString("AddressLine1Txt", _1098Details.e1098_DetailPropAddressLine1);
                // Inside the property address only the second line is optional; the city, state
                // and ZIP are always written.
                if (!string.IsNullOrEmpty(_1098Details.e1098_DetailPropAddressLine2))
                {
                    xmlWriter.WriteElementString("AddressLine2Txt", _1098Details.e1098_DetailPropAddressLine2);
                }
                xmlWriter.WriteElementString("CityNm", _1098Details.e1098_DetailPropCityNm);
                xmlWriter.WriteElementString("StateAbbreviationCd", _1098Details.e1098_DetailPropStateAbbreviationCd);
                xmlWriter.WriteElementString("ZIPCd", _1098Details.e1098_DetailPropZIPCd);
                xmlWriter.WriteEndElement();
                xmlWriter.WriteEndElement();
            }
            // The property count and other text come after the property block, and each is written
            // only when non-empty.
            if (!string.IsNullOrEmpty(_1098Details.e1098_DetailPropertiesSecuringMortgageCnt))
            {
                xmlWriter.WriteElementString("PropertiesSecuringMortgageCnt", _1098Details.e1098_DetailPropertiesSecuringMortgageCnt);
            }
            if (!string.IsNullOrEmpty(_1098Details.e1098_DetailOtherTxt))
            {
                xmlWriter.WriteElementString("OtherTxt", _1098Details.e1098_DetailOtherTxt);
            }

            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the single 1098-E total for student loan interest.
        /// </summary>
        private void Compose1098ETotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1098EData _1098eTotal = _1098e.Process1098ETotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1098E");
            xmlWriter.WriteElementString("TotalStudentLoanIntRcvdByLenderAmt", _1098eTotal.e1098E_TotalStudentLoanIntRcvdByLenderAmt);
            
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the common recipient fields, then the 1098-E interest amount and its indicator,
        /// both unconditionally.
        /// </summary>
        private void Compose1098EDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1098EData _1098eDetails = _1098e.Process1098EDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);
            GenericFormData _1099genData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("Form1098E");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099genData);
            xmlWriter.WriteElementString("StudentLoanIntRcvdByLenderAmt", _1098eDetails.e1098E_DetailStudentLoanIntRcvdByLenderAmt);
            xmlWriter.WriteElementString("NotLoanOrigFeeOrCapInterestInd", _1098eDetails.e1098E_DetailNotLoanOrigFeeOrCapInterestInd);
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the five 1098-T totals unconditionally.
        /// </summary>
        private void Compose1098TTotalGrp(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1098TData _1098tTotal = _1098t.Process1098TTotalGrp(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);

            xmlWriter.WriteStartElement("Form1098T");
            xmlWriter.WriteElementString("TotalPaymentsReceivedQlfyExpnssAmt", _1098tTotal.e1098T_TotalPaymentsReceivedQlfyExpnssAmt);
            xmlWriter.WriteElementString("TotalPriorYearAdjustmentsAmt", _1098tTotal.e1098T_TotalPriorYearAdjustmentsAmt);
            xmlWriter.WriteElementString("TotalGrantsOrScholarshipsAmt", _1098tTotal.e1098T_TotalGrantsOrScholarshipsAmt);
            xmlWriter.WriteElementString("TotalPYAdjGrantsOrScholarshipsAmt", _1098tTotal.e1098T_TotalPYAdjGrantsOrScholarshipsAmt);
            xmlWriter.WriteElementString("TotalInsReimbursementOrRefundAmt", _1098tTotal.e1098T_TotalInsReimbursementOrRefundAmt);
            
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes the common recipient fields, then eight unconditional 1098-T fields: four
        /// amounts, three indicators and the insurance reimbursement amount.
        /// </summary>
        private void Compose1098TDetails(ref XmlTextWriter xmlWriter, Main1099 current1099)
        {
            Form1098TData _1098tDetails = _1098t.Process1098TDetails(strCompanyID, current1099, incorrectFormFiled, incorrectFrmtoRcpnt, ref m_err);
            GenericFormData _1099genData = generic.ProcessGenericData(strCompanyID, current1099, ref m_err);

            xmlWriter.WriteStartElement("Form1098T");
            ComposeGeneralFrmDetails(ref xmlWriter, _1099genData);
            xmlWriter.WriteElementString("PaymentsReceivedQlfyExpnssAmt", _1098tDetails.e1098T_DetailPaymentsReceivedQlfyExpnssAmt);
            xmlWriter.WriteElementString("PriorYearAdjustmentsAmt", _1098tDetails.e1098T_DetailPriorYearAdjustmentsAmt);
            xmlWriter.WriteElementString("GrantsOrScholarshipsAmt", _1098tDetails.e1098T_DetailGrantsOrScholarshipsAmt);
            xmlWriter.WriteElementString("PYAdjGrantsOrScholarshipsAmt", _1098tDetails.e1098T_DetailPYAdjGrantsOrScholarshipsAmt);
            xmlWriter.WriteElementString("PymtRcvdIncldAmtSpcfdPeriodInd", _1098tDetails.e1098T_DetailPymtRcvdIncldAmtSpcfdPeriodInd);
            xmlWriter.WriteElementString("HalfTimeStudentInd", _1098tDetails.e1098T_DetailHalfTimeStudentInd);
            xmlWriter.WriteElementString("GraduateStudentInd", _1098tDetails.e1098T_DetailGraduateStudentInd);
            xmlWriter.WriteElementString("InsReimbursementOrRefundAmt", _1098tDetails.e1098T_DetailInsReimbursementOrRefundAmt);
            xmlWriter.WriteEndElement();
        }
    }
}
