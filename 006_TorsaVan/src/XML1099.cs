/*
 * Builds IRS 1099 XML transmission files, one per form type found among the selected companies,
 * and packages them for submission. composeXML or composeXML_Replace first copies the transmitter,
 * issuer and company lists into instance fields. It then calls createNewXML once for each distinct
 * form type. createNewXML writes the manifest through ComposeTransmissionManifest and one
 * Submission per company through ComposeSubmission1Grp, then reopens the file to patch the
 * submission count. The summary lines in m_validComp, the written-file counter m_valid_count and
 * the error list m_err are fields that these methods add to and hand back to the caller; when at
 * least one file was written, the files are zipped, or moved to a folder for state direct filing.
 */
using System;
using System.Text;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Security.Cryptography;
using System.Xml;
using System.Xml.Serialization;
using System.Data.SqlClient;
using System.Data;
using System.Windows.Forms;
using WELSANOR;

namespace TorsaVan {
    internal partial class XML1099 {
        /// <summary>
        /// Bare file name of the XML file being written, with no directory, so it resolves against
        /// the process's current directory.
        /// </summary>
        private String strFileName = "";
        private string strZipFileName = "";
        private String strDataPath = "";
        private String strCompPath = "";
        private String strReturnData = "";
        private string strCustomerId = "";
        private string strCompanyID = "";
        /// <summary>
        /// Human-readable summary lines (headers, issuer names, sequence numbers, replacement IDs)
        /// built up while files are written and returned to the caller through the validComp
        /// argument.
        /// </summary>
        private List<String> m_validComp = new List<String>();
        /// <summary>
        /// Number of XML files written on this instance; the compose methods create the zip or
        /// folder only when it is above zero.
        /// </summary>
        private int m_valid_count = 0;
        private int invalid_count = 0;
        private List<ErrorUtilities> m_vendorErrList = new List<ErrorUtilities>();
        private bool CFSFflag = false;
        private PreparerInfo preaparer;
        public string strTaxYear = "";
        private string strTcc = "";
        /// <summary>
        /// Produces a new transmission identifier from the TCC; createNewXML asks it for a fresh
        /// one for every file it writes.
        /// </summary>
        private TransmissionIdGenerator transmissionID = new TransmissionIdGenerator();
        private string uniqueTransmissionID = "";
        private List<_1099grid> _1099list = new List<_1099grid>();
        private TransmitterInfo transmitter = new TransmitterInfo();
        /// <summary>
        /// Issuer list from the last compose call; validateIssuer searches it by TIN.
        /// </summary>
        private List<IssuerData> _1099issuerList = new List<IssuerData>();

        /// <summary>
        /// Replacement flags set by composeXML_Replace and read by ComposeTransmissionManifest to
        /// choose the ReceiptId value and whether to write OriginalUniqueTransmissionId.
        /// </summary>
        private Boolean m_replaceTrans = false;
        private Boolean m_replaceSub = false;
        private String m_replaceRecieptID = "";    

        /// <summary>
        /// Copied from the dontIncludeUnder argument of both compose methods.
        /// </summary>
        bool m_dontIncludeUnder = false;
        /// <summary>
        /// Written into the "No of file(s) included" summary line after all types are processed.
        /// </summary>
        private int totalFileSent = 0;

        // 1099 Object
        FormValidator validator = new FormValidator();
        GenericFormProcessor genericProcessor = new GenericFormProcessor();
        /// <summary>
        /// Each form processor is declared beside its own list of Main1099 records for that form
        /// type.
        /// </summary>
        Form1098EProcessor studentLoanProcessor = new Form1098EProcessor(); List<Main1099> studentLoanRecords = new List<Main1099>();
        Form1098TProcessor tuitionProcessor = new Form1098TProcessor(); List<Main1099> tuitionRecords = new List<Main1099>();
        Form1098Processor mortgageProcessor = new Form1098Processor(); List<Main1099> mortgageRecords = new List<Main1099>();
        
        Form1099AProcessor _1099a = new Form1099AProcessor(); List<Main1099> form1099ARecords = new List<Main1099>();
        Form1099BProcessor _1099b = new Form1099BProcessor(); List<Main1099> form1099BRecords = new List<Main1099>();
        _1099C _1099c = new _1099C(); List<Main1099> form1099CRecords = new List<Main1099>();
        Dividend1099Processor _1099div = new Dividend1099Processor(); List<Main1099> form1099DivRecords = new List<Main1099>();
        Interest1099Processor interestProcessor = new Interest1099Processor(); List<Main1099> form1099IntRecords = new List<Main1099>();
        Form1099Misc miscProcessor = new Form1099Misc(); List<Main1099> form1099MiscRecords = new List<Main1099>();
        Form1099KProcessor paymentCardProcessor = new Form1099KProcessor(); List<Main1099> form1099KRecords = new List<Main1099>();
        _1099NEC necProcessor = new _1099NEC(); List<Main1099> form1099NecRecords = new List<Main1099>();
        Oid1099Processor OidProcessor = new Oid1099Processor(); List<Main1099> form1099OidRecords = new List<Main1099>();
        _1099PATR PatrProcessor = new _1099PATR(); List<Main1099> form1099PatrRecords = new List<Main1099>();
        Form1099QProcessor QProcessor = new Form1099QProcessor(); List<Main1099> form1099QRecords = new List<Main1099>();
        Form1099RProcessor RProcessor = new Form1099RProcessor(); List<Main1099> form1099RRecords = new List<Main1099>();
        _1099S _1099s = new _1099S(); List<Main1099> form1099SRecords = new List<Main1099>();
        Form1099SAProcessor _1099sa = new Form1099SAProcessor(); List<Main1099> form1099SaRecords = new List<Main1099>();
        IssuerData issuerData = new IssuerData();
        Issuer1099Processor issuer = new Issuer1099Processor();
        List<string> stateList = new List<string>();

        int issuerCnt = 0;
        /// <summary>
        /// Count written into SubmissionCnt when the manifest has that node; createNewXML resets it
        /// to zero for each form type.
        /// </summary>
        int m_totalRcpntCnt = 0;

        List<_1099grid> test_m_grid = new List<_1099grid>();
        /// <summary>
        /// Error entries collected for the run; both compose methods return this list.
        /// </summary>
        private List<ErrorUtilities> m_err = new List<ErrorUtilities>();
        private String patrCreditCd = "";
        /// <summary>
        /// Companies already written into a Submission; the second-file pass in createNewXML uses
        /// it to skip them.
        /// </summary>
        private List<_1099grid> m_addedCompany = new List<_1099grid>();
        /// <summary>
        /// Set by ComposeSubmission1Grp when it stops adding companies, which makes createNewXML
        /// write the remaining companies to a second "_2" file.
        /// </summary>
        private bool cutFile = false;
        
        /// <summary>
        /// Checks the issuer whose TIN equals strCompId, adding one ErrorUtilities entry to
        /// errorlist for each rule broken and returning false if any failed. The TIN and ZIP checks
        /// both run, so one issuer can add two entries; for example, an 8-character TIN and the ZIP
        /// "123" give two errors and false.
        /// </summary>
        public bool validateIssuer(string strCompId, ref List<ErrorUtilities> errorlist, string formType) {
            DataUtilities dt = new DataUtilities();
            MainSecurityManager mSM = new MainSecurityManager();
            PublicVariables pv = new PublicVariables();

            Boolean ret = true;

            
            // The lookup compares IssuerTIN, so strCompId has to be the issuer's TIN rather than
            // some other company key.
            IssuerData issuer = _1099issuerList.Find(item => item.IssuerTIN == strCompId);
            if (issuer.IssuerTIN.Length == 0) {
                ErrorUtilities worker = new ErrorUtilities();
                worker.strBusinessID = strCompId;
                worker.Error = "Issuer TIN is empty. Please, include it."; 
                errorlist.Add(worker);
                ret = false;
            } else if (issuer.IssuerTIN.Length != 9) {
                ErrorUtilities worker = new ErrorUtilities();
                worker.strBusinessID = strCompId;
                worker.Error = "Invalid Issuer TIN. It must be 9 digits."; 
                errorlist.Add(worker);
                ret = false;
            }

            // A ZIP passes at five or more characters, so nine-digit and hyphenated ZIP+4 values
            // also pass.
            if ((issuer.IssuerZIPCd.Length == 0) || (issuer.IssuerZIPCd.Length < 5)) {
                ErrorUtilities worker = new ErrorUtilities();
                worker.strBusinessID = strCompId;
                worker.Error = "Invalid Issuer zip code. It must be 5 digits."; 
                errorlist.Add(worker);
                ret = false;
            }

            return ret;
        }

        /// <summary>
        /// Writes every form-type file for the given companies and packages them. The zip or folder
        /// path is written to strFile only when at least one file was produced; validComp receives
        /// the summary lines and valid_Count the written-file count. Returns the error list.
        /// </summary>
        public List<ErrorUtilities> composeXML(string strYear, TransmitterInfo transmitter1099, List<IssuerData> issuerList, List<_1099grid> lst1099List, ref string strFile, PreparerInfo pr, ref List<String> validComp, ref int valid_Count, bool dontIncludeUnder, bool stateDirectFiling) {
            
            FileUtilities fileUtilities = new FileUtilities();
            WinRegistry winReg = new WinRegistry();
            PublicVariables pv = new PublicVariables();
            StringUtilities su = new StringUtilities();

            preaparer = pr;

            List<String> lst_1099_File = new List<string>();
            List<String> _1099_File = new List<string>();
            List<ErrorUtilities> _listErrorcompany = new List<ErrorUtilities>();

            // These values are stored on the instance because createNewXML and the compose helpers
            // read them from fields instead of taking parameters.
            issuerCnt = issuerList.Count();
            invalid_count = 0;
            strTaxYear = strYear;
            transmitter = transmitter1099;
            strTcc = transmitter1099.TCC;
            _1099list = lst1099List;
            _1099issuerList = issuerList;
            m_dontIncludeUnder = dontIncludeUnder;

            // The customer id and the data path both go into the output name built below.
            winReg.readCustomerId(ref strCustomerId);
            strDataPath = pv.GetDataPath();
            strCompPath = strDataPath;

            List<string> current1099Types = new List<string>();
            // Unions every company's form list into one distinct list; rows with {NEC, MISC} and
            // {MISC, INT} give three types, so createNewXML runs three times.
            foreach (_1099grid item in lst1099List) {
                current1099Types = item.list1099.Union(current1099Types).ToList();
            }
           
            // Three header lines are appended; the assignment after the loop writes the file-count
            // text into index 1 of this list.
            m_validComp.Add("\n*******************  " + DateTime.Now.ToShortDateString() + " *************************");
            m_validComp.Add("Zipped Files Contains For 1099:  ");
            m_validComp.Add("No of file(s) included: ");

            foreach (string current1099Type in current1099Types) {
                m_validComp.Add("\nXML File For Type: " + current1099Type);
                lst_1099_File.AddRange(createNewXML(current1099Type));
            }
            m_validComp[1] = "No of file(s) included: " + totalFileSent.ToString();

            validComp = m_validComp;

            // The random password is embedded in the output file or folder name.
            string encPassword = su.RandomPassword();
            var rng = new System.Random();

            valid_Count = m_valid_count;
            // With no file written, strFile is left unchanged and no message is shown.
            if (valid_Count > 0) 
            {
                if (stateDirectFiling) {
                    // For state direct filing, the XML files are moved into a folder whose name
                    // carries "_R_N_" instead of being zipped.
                    string s_filename = strCompPath + transmitter.companyID + "_1099_" + strCustomerId + "_R_N_" + encPassword;
                    fileUtilities.moveFileToFolder(lst_1099_File, s_filename);
                    strFile = s_filename;
                } else {
                    // The files are added to the zip before they are deleted; reversing these
                    // steps would leave nothing to archive.
                    strZipFileName = strCompPath + transmitter.companyID + "_1099_" + strCustomerId + "_R_" + encPassword + ".zip";
                    fileUtilities.AddFileList(lst_1099_File, strZipFileName);
                    strFile = strZipFileName;
                    fileUtilities.deleteFiles(lst_1099_File);
                }
                MessageBox.Show("1099 XML file is ready for submission.");
            }
            _listErrorcompany = m_err;
            return _listErrorcompany;
        }

        /// <summary>
        /// Same flow as composeXML, but it marks the manifest as a replacement and always produces
        /// a zip. replaceTrans true means the whole transmission is replaced and replaceID is
        /// written as OriginalUniqueTransmissionId; false sets m_replaceSub instead. Either way,
        /// ReceiptId is written empty.
        /// </summary>
        public List<ErrorUtilities> composeXML_Replace(string strYear, TransmitterInfo transmitter1099, List<IssuerData> issuerList, List<_1099grid> lst1099List, ref string strFile, PreparerInfo pr, ref List<String> validComp, ref int valid_Count, Boolean replaceTrans, String replaceID, bool dontIncludeUnder)  {
            
            FileUtilities fileUtilities = new FileUtilities();
            WinRegistry winReg = new WinRegistry();
            PublicVariables pv = new PublicVariables();
            StringUtilities su = new StringUtilities();

            preaparer = pr;

            List<String> lst_1099_File = new List<string>();
            List<String> _1099_File = new List<string>();
            
            issuerCnt = issuerList.Count();
            invalid_count = 0;
            strTaxYear = strYear;
            transmitter = transmitter1099;
            strTcc = transmitter1099.TCC;
            _1099list = lst1099List;
            _1099issuerList = issuerList;

            winReg.readCustomerId(ref strCustomerId);
            strDataPath = pv.GetDataPath();
            strCompPath = strDataPath;

            // Exactly one of the two replacement flags is set by each call;
            // ComposeTransmissionManifest reads them for every file written afterwards.
            if (replaceTrans){
                m_replaceTrans = true;
            }else{
                m_replaceSub = true;
            }

            m_replaceRecieptID = replaceID;

            m_dontIncludeUnder = dontIncludeUnder;
                        
            List<string> current1099Types = new List<string>();
            foreach (_1099grid item in lst1099List) {
                current1099Types = item.list1099.Union(current1099Types).ToList();
            }

            m_validComp.Add("\n*******************  " + DateTime.Now.ToShortDateString() + " *************************");
            m_validComp.Add("Zipped Files Contains For 1099:  ");
            m_validComp.Add("No of file(s) included: ");
           
            foreach (string current1099Type in current1099Types) {
                m_validComp.Add("\nXML File For Type: " + current1099Type);
                lst_1099_File.AddRange(createNewXML(current1099Type));
            }
            m_validComp[1] = "No of file(s) included: " + totalFileSent.ToString();

            validComp = m_validComp;


            //*******************************************
            //**** Encrypt file with random password ****
            string encPassword = su.RandomPassword();
            var rng = new System.Random();

            valid_Count = m_valid_count;
            // The zip is built only when at least one XML file exists; otherwise strFile keeps its
            // incoming value.
            if (valid_Count > 0) 
            {
                strZipFileName = strCompPath + transmitter.companyID + "_1099_" + strCustomerId + "_R_" + encPassword + ".zip";
                
                fileUtilities.AddFileList(lst_1099_File, strZipFileName);
                strFile = strZipFileName;
                fileUtilities.deleteFiles(lst_1099_File);
                MessageBox.Show("1099 XML file is ready for submission.");
            }
            
            //*******************************************
            //*******************************************
            return m_err;
        }

        /// <summary>
        /// Writes the transmission file or files for one form type and returns their paths. It
        /// returns an empty list when no company lists that type, and a second path only when
        /// cutFile was set while the first file was written.
        /// </summary>
        public List<string> createNewXML(string current1099Type)
        {
            XmlTextWriter xmlWriter;
            XmlDocument xmlDoc;
            XmlNamespaceManager xmlnsManager;
            XmlNode node;
            List<string> files2Email = new List<string>();

            string filePath = "";

            m_totalRcpntCnt = 0;

            // Only companies whose own form list includes this type get a Submission in this file.
            List<_1099grid> companyList = _1099list.Where(item => item.list1099.Contains(current1099Type)).ToList();
            if (companyList.Count() != 0) {
                // Generate unique identifier for Transmission file
                uniqueTransmissionID = transmissionID.generate_transmissionID(strTcc).ToString();

                // Open XMLWriter
                string date = DateTime.Now.ToShortDateString().Replace("/","");
                // The name is the type without spaces, "_100", the first 13 characters of the ID
                // with dashes removed, the culture's short date without slashes, and "_1". The ID
                // must be at least 13 characters long for Substring to succeed.
                strFileName = current1099Type.Replace(" ","") + "_100" + uniqueTransmissionID.Substring(0, 13).Replace("-", "") + "_" + date + "_1";
                filePath = strFileName;

                // Any file left over with the same name is removed first, so the writer starts
                // from an empty file.
                if (File.Exists(strFileName)) {
                    File.Delete(strFileName);
                }
                // UTF8Encoding(false) writes no byte-order mark at the start of the file.
                xmlWriter = new XmlTextWriter(strFileName, new UTF8Encoding(false));
                xmlWriter.Formatting = Formatting.Indented;


                // Create xml file
                xmlWriter.WriteProcessingInstruction("xml", "version=\"1.0\" encoding=\"ASCII\"");
                // The Transmission root is opened here but not explicitly ended; Close below ends
                // it.
                xmlWriter.WriteStartElement("Transmission");
                xmlWriter.WriteAttributeString("xmlns", "urn:us:gov:treasury:irs:ir");
                xmlWriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance");
                xmlWriter.WriteAttributeString("xsi:schemaLocation", "urn:us:gov:treasury:irs:ir file1099.xsd");

                // Add TransmissionManifest
                xmlWriter.WriteStartElement("TransmissionManifest");
                                                
                // The number of companies in this file is passed as the value written to
                // TotalIssuerFormCnt.
                ComposeTransmissionManifest(ref xmlWriter, uniqueTransmissionID, companyList.Count().ToString());

                ComposeSubmission1Grp(ref xmlWriter, companyList, current1099Type);

                
                // Close ends any open elements and flushes the file; this has to happen before
                // XmlDocument.Load reads it back.
                xmlWriter.Close();
                
                // Update Record Count
                xmlDoc = new XmlDocument();
                // The file is reloaded because XmlTextWriter only writes forward, and the count is
                // known only after every Submission has been written.
                xmlDoc.Load(filePath);

                xmlnsManager = new XmlNamespaceManager(xmlDoc.NameTable);
                xmlnsManager.AddNamespace("ns", "urn:us:gov:treasury:irs:ir");

                // The count is patched only if this path matches a node; when nothing matches, the
                // file is saved unchanged.
                node = xmlDoc.SelectSingleNode("/ns:Transmission/TransmissionManifest/SubmissionCnt", xmlnsManager);

                if (node != null)
                {
                    node.InnerText = m_totalRcpntCnt.ToString();
                }

                xmlDoc.Save(filePath);

                // Each saved file adds one to m_valid_count, which controls whether the compose
                // methods package any output.
                m_valid_count = m_valid_count + 1;
                files2Email.Add(filePath);
                
                
                // Second pass: companies already recorded in m_addedCompany are dropped, and the
                // rest go into a "_2" file with its own transmission ID. The same write, reload,
                // patch and save steps follow.
                if (cutFile)
                {
                    HashSet<string> addedIds = new HashSet<string>(m_addedCompany.Select(x => x.companyId));
                    companyList = companyList.Where(x => !addedIds.Contains(x.companyId)).ToList();

                    uniqueTransmissionID = transmissionID.generate_transmissionID(strTcc).ToString();
                    string date2 = DateTime.Now.ToShortDateString().Replace("/", "");
                    strFileName = current1099Type.Replace(" ", "") + "_100" + uniqueTransmissionID.Substring(0, 13).Replace("-", "") + "_" + date2 + "_2";
                    filePath = strFileName;

                    if (File.Exists(strFileName))
                    {
                        File.Delete(strFileName);
                    }
                    xmlWriter = new XmlTextWriter(strFileName, new UTF8Encoding(false));
                    xmlWriter.Formatting = Formatting.Indented;

                    // This second file declares UTF-8 in its processing instruction, while the
                    // first file declares ASCII.
                    xmlWriter.WriteProcessingInstruction("xml", "version=\"1.0\" encoding=\"UTF-8\"");
                    xmlWriter.WriteStartElement("Transmission");
                    xmlWriter.WriteAttributeString("xmlns", "urn:us:gov:treasury:irs:ir");
                    xmlWriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance");
                    xmlWriter.WriteAttributeString("xsi:schemaLocation", "urn:us:gov:treasury:irs:ir file1099.xsd");

                    // Add TransmissionManifest
                    xmlWriter.WriteStartElement("TransmissionManifest");

                    ComposeTransmissionManifest(ref xmlWriter, uniqueTransmissionID, companyList.Count().ToString());

                    ComposeSubmission1Grp(ref xmlWriter, companyList, current1099Type);


                    xmlWriter.Close();

                    // Update Record Count
                    xmlDoc.Load(filePath);

                    xmlnsManager = new XmlNamespaceManager(xmlDoc.NameTable);
                    xmlnsManager.AddNamespace("ns", "urn:us:gov:treasury:irs:ir");

                    node = xmlDoc.SelectSingleNode("/ns:Transmission/TransmissionManifest/SubmissionCnt", xmlnsManager);

                    if (node != null)
                    {
                        node.InnerText = m_totalRcpntCnt.ToString();
                    }

                    xmlDoc.Save(filePath);
                    m_valid_count = m_valid_count + 1;
                    files2Email.Add(filePath);
                }
            }
            return files2Email;
        }

        /// <summary>
        /// Writes the children of TransmissionManifest and finishes by closing it. The issuerCnt
        /// parameter is the company count string from createNewXML and hides the int field of the
        /// same name.
        /// </summary>
        private void ComposeTransmissionManifest(ref XmlTextWriter xmlWriter, string uniqueTransmissionID, String issuerCnt)
        {
            xmlWriter.WriteElementString("TransmissionFormatCd", "1099");
            xmlWriter.WriteElementString("UniqueTransmissionId", uniqueTransmissionID);
            xmlWriter.WriteElementString("TaxYr", strTaxYear);
            xmlWriter.WriteElementString("TransmitterControlCd", "TCC_PLACEHOLDER");
            
            // Both kinds of replacement write an empty ReceiptId; an original transmission writes
            // "1".
            if (m_replaceTrans || m_replaceSub)
            {
                xmlWriter.WriteElementString("ReceiptId", "");
            }
            else
            {
                xmlWriter.WriteElementString("ReceiptId", "1");
            }
            xmlWriter.WriteElementString("TestFileCd", "P");
            
            // Only a whole-transmission replacement carries the original transmission ID, and that
            // ID is also logged to the summary.
            if (m_replaceTrans)
            {
                xmlWriter.WriteElementString("OriginalUniqueTransmissionId", m_replaceRecieptID);
                m_validComp.Add("Transmission is Original Transmission id: " + m_replaceRecieptID );
            }
            
            // Opens the Transmitter block. The three WriteEndElement calls after ZIPCd close
            // USAddress, MailingAddressGrp and CompanyInformationGrp, and the one after the
            // telephone number closes Transmitter.
            xmlWriter.WriteStartElement("Transmitter");
            xmlWriter.WriteElementString("TIN", transmitter.TIN);
            xmlWriter.WriteElementString("TINSubmittedTypeCd", transmitter.TINSubmittedTypeCd);
            // TransmitterCTLCd carries the TCC from the transmitter record.
            xmlWriter.WriteElementString("TransmitterCTLCd", transmitter.TCC);   
            xmlWriter.WriteElementString("TransmitterForeignEntityInd", "False");
            xmlWriter.WriteElementString("PersonNm", transmitter.PersonNm);
            
            xmlWriter.WriteStartElement("CompanyInformationGrp");
            xmlWriter.WriteStartElement("BusinessNm");
            xmlWriter.WriteElementString("BusinessNameLine1Txt", transmitter.BusinessName);
            xmlWriter.WriteEndElement();

            xmlWriter.WriteStartElement("MailingAddressGrp");
            xmlWriter.WriteStartElement("USAddress");

            xmlWriter.WriteElementString("AddressLine1Txt", transmitter.AddressLine1Txt);
            // The second address line is written only when it has text, so the element is absent
            // rather than empty.
            if (!string.IsNullOrEmpty(transmitter.AddressLine2Txt))
            {
                xmlWriter.WriteElementString("AddressLine2Txt", transmitter.AddressLine2Txt);
            }
            xmlWriter.WriteElementString("CityNm", transmitter.CityNm);
            xmlWriter.WriteElementString("StateAbbreviationCd", transmitter.StateAbbreviationCd);
            xmlWriter.WriteElementString("ZIPCd", transmitter.ZIPCd);
            
            xmlWriter.WriteEndElement();
            xmlWriter.WriteEndElement();
            xmlWriter.WriteEndElement();

            xmlWriter.WriteStartElement("ContactPerson");
            xmlWriter.WriteElementString("ContactNm", transmitter.contactPersonNm);
            xmlWriter.WriteEndElement();

            xmlWriter.WriteElementString("ContactEmailAddressTxt", transmitter.contactEmail);
            xmlWriter.WriteElementString("ContactTelephoneNum", transmitter.contactPhoneNum);

            xmlWriter.WriteEndElement();
            
            // These manifest codes are fixed literals and do not vary with the transmitter or the
            // form type.
            xmlWriter.WriteElementString("ProductionEnvironmentCd", "P");
            xmlWriter.WriteElementString("SoftwareId", "SOFTWARE_ID_PLACEHOLDER");
            xmlWriter.WriteElementString("TotalIssuerFormCnt", issuerCnt);
            xmlWriter.WriteElementString("TransmissionKindOfPayerCd", "1");
            xmlWriter.WriteElementString("NumberIssuerDataSegments", "1");
            xmlWriter.WriteElementString("SoftwareVersionNum", "07.20");
            xmlWriter.WriteElementString("SoftwareVendorCd", "T");
            
            // Closes TransmissionManifest, which createNewXML opened before calling this method.
            xmlWriter.WriteEndElement();
        }

        /// <summary>
        /// Writes one Submission element for each company in list order. Sequence numbers run 1, 2,
        /// 3 within a file and restart at 1 on each call.
        /// </summary>
        private void ComposeSubmission1Grp(ref XmlTextWriter xmlWriter, List<_1099grid> companyList, string current1099Type) {
            int sequenceNo = 1;
            foreach (_1099grid company in companyList) {
                long recordCount = 1;

                // The else branch sets cutFile and stops adding companies; createNewXML then
                // writes the companies left over to a second file.
                if (recordCount < 100000000) {
                    xmlWriter.WriteStartElement("Submission");
                    // Records the company currently being written in an instance field.
                    strCompanyID = company.companyId;

                    //Load Issuer
                    ComposeSubmission1Header(ref xmlWriter, current1099Type, company.companyId, sequenceNo);

                    // Add to summary report
                    m_validComp.Add("Issuer ID: " + company.companyId + " Issuer name: " + company.companyName);
                    m_validComp.Add("Sequence num for this company: " + sequenceNo.ToString());

                    // Load records; the records are picked by the form's stored key ("1099-NEC").
                    ComposeIRSubmission1Detail(ref xmlWriter, DataUtilities.formTypeKey(current1099Type), company.companyId);

                    // Closes this company's Submission before the next one is opened.
                    xmlWriter.WriteEndElement();
                    sequenceNo++;
                    // Recording the company here lets the second-file pass in createNewXML exclude
                    // it.
                    m_addedCompany.Add(company);
                }
                else {
                    cutFile = true;
                    break;
                }
            }
            // One end marker is added to the summary for each file, after all its companies.
            m_validComp.Add("Summary End*********");
        }

    }
}
