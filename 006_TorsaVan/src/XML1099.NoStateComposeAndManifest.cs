/*
 * Builds 1099 electronic filing XML files, one per form type found across the selected companies,
 * and packs them into a zip in the data folder. composeXML and composeXML_Replace store the year,
 * transmitter, issuer and company lists in fields, then call createNewXML once per form type.
 * createNewXML writes the root and manifest through ComposeTransmissionManifest and one Submission
 * per company through ComposeSubmission1Grp, then reopens the file to patch the receipt count. A
 * running log of valid companies and receipt IDs builds up in m_validComp and goes back to the
 * caller along with the error list m_err. validateIssuer reads the issuer list that the compose
 * calls store, so one of them must run first.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Data;
using System.Windows.Forms;
using System.Xml;
using System.Xml.Serialization;
using System.IO;

namespace TorsaVan
{
    internal partial class XML1099
    {
        #region Global variables

        /// <summary>
        /// Name of the XML file currently being written; it is a bare file name, so the file is
        /// created relative to the process's current directory rather than under strCompPath.
        /// </summary>
        private string strFileName;
        private string strZipFileName;
        private string strDataPath;
        /// <summary>
        /// Folder the zip is written to; both compose methods set it to the data path.
        /// </summary>
        private string strCompPath;
        private string strReturnData;
        private string strCustomerId;
        private string strCompanyID;

        /// <summary>
        /// Text log handed back to the caller as validComp; it is added to here and never created
        /// in this class part, so it must already hold a list before a compose call.
        /// </summary>
        List<string> m_validComp;
        /// <summary>
        /// Counts XML files written by createNewXML, including any second file; the compose methods
        /// build the zip only when it is above zero.
        /// </summary>
        int m_valid_count;
        int invalid_count;
        List<ErrorUtilities> m_vendorErrList;

        private Preparer preaparer;
        public string strTaxYear;
        private string strTcc;
        private TransmissionIdGenerator transmissionID;
        /// <summary>
        /// Transmission ID of the file being written, generated from the TCC for each new file and
        /// used both in the file name and in the manifest.
        /// </summary>
        private string uniqueTransmissionID;
        private List<_1099grid> _1099list;
        private TransmitterInfo transmitter;
        private List<IssuerData> IssuerDataList;
        /// <summary>
        /// Set by composeXML_Replace and read by ComposeTransmissionManifest; neither replace flag
        /// is cleared anywhere here, so once set it stays set for later calls on the same instance.
        /// </summary>
        bool m_replaceTrans;
        bool m_replaceSub;
        /// <summary>
        /// Receipt ID of the earlier transmission, written as PreviousReceiptId when m_replaceTrans
        /// is set.
        /// </summary>
        string m_replaceRecieptID;
        bool m_dontIncludeUnder;
        /// <summary>
        /// Written into the second summary line of m_validComp at the end of each compose call.
        /// </summary>
        int totalFileSent = 0;

        private FormValidator validator;

        //1099 classes
        GenericFormProcessor genericProcessor;
        Form1098EProcessor form1098E;
        List<Main1099> Form1098EList;

        Form1098TProcessor form1098T;
        List<Main1099> Form1098TList;

        Form1098Processor Form1098Handler;
        List<Main1099> Form1098List;

        Form1099AProcessor abandonmentProcessor;
        List<Main1099> Form1099AList;

        Form1099BProcessor brokerProcessor;
        List<Main1099> Form1099BList;

        Form1099CProcessor cancelledDebtProcessor;
        List<Main1099> Form1099CList;

        DivFormProcessor dividendProcessor;
        List<Main1099> Form1099DivList;

        Form1099IntProcessor form1099Int;
        List<Main1099> Form1099IntList;

        Form1099MiscProcessor form1099Misc;
        List<Main1099> Form1099MiscList;

        Form1099KProcessor form1099K;
        List<Main1099> Form1099KList;

        Form1099NecProcessor form1099Nec;
        List<Main1099> Form1099NecList;

        Form1099OidProcessor oidProcessor;
        List<Main1099> Form1099OidList;

        Patronage1099Processor form1099Patr;
        List<Main1099> Form1099PatrList;

        Form1099QProcessor form1099Q;
        List<Main1099> Form1099QList;

        Form1099RProcessor form1099R;
        List<Main1099> Form1099RList;

        Form1099SProcessor form1099S;
        List<Main1099> Form1099SList;

        Form1099SAProcessor form1099Sa;
        List<Main1099> Form1099SaList;

        private IssuerData issuerData;
        private Issuer1099Processor issuer;

        int issuerCnt;
        /// <summary>
        /// Reset to zero at the start of each createNewXML call; its value after the submissions
        /// are written replaces the placeholder TransmittedReceiptCnt in the saved file.
        /// </summary>
        int m_totalRcpntCnt;

        List<_1099grid> test_m_grid;
        List<ErrorUtilities> m_err;

        private string patrCreditCd;

        /// <summary>
        /// Companies already written into a Submission, appended in ComposeSubmission1Grp; when
        /// cutFile is set, createNewXML skips these companies for the second file.
        /// </summary>
        private List<_1099grid> m_addedCompany;
        /// <summary>
        /// When true, createNewXML writes a second file with the companies not yet in
        /// m_addedCompany.
        /// </summary>
        private bool cutFile;
        #endregion

        /// <summary>
        /// Adds one ErrorUtilities entry per failed check to errorlist and returns false if any
        /// check failed. The issuer is looked up in IssuerDataList by AccountNumber, so a compose
        /// call must have stored that list first.
        /// </summary>
        public bool validateIssuer(string strCompId, ref List<ErrorUtilities> errorlist, string formType)
        {
            DataUtilities du = new DataUtilities();
            WelsaNor.MainSecurityManager m_main95 = new WelsaNor.MainSecurityManager();
            PublicVariables pv = new PublicVariables();

            bool returnStatus = true;

            IssuerData val = IssuerDataList.Find(delegate(IssuerData t) { return t.AccountNumber == strCompId; });

            // An empty TIN and a TIN of the wrong length are reported as separate messages; the
            // else makes sure one TIN produces at most one error.
            if (val.IssuerTIN.Length == 0)
            {
                ErrorUtilities objErrors = new ErrorUtilities();
                objErrors.strBusinessID = strCompId;
                objErrors.Error = "Issuer TIN is missing in Transmitter";
                errorlist.Add(objErrors);
                returnStatus = false;
            }
            else if (val.IssuerTIN.Length != 9)
            {
                ErrorUtilities objErrors = new ErrorUtilities();
                objErrors.strBusinessID = strCompId;
                objErrors.Error = "Issuer TIN should be exactly 9 numeric characters";
                errorlist.Add(objErrors);
                returnStatus = false;
            }
            // A ZIP shorter than 5 characters is treated as missing, so "1234" fails while "12345"
            // and "12345-6789" pass.
            if (val.IssuerZIPCd.Length == 0 || val.IssuerZIPCd.Length < 5)
            {
                ErrorUtilities objErrors = new ErrorUtilities();
                objErrors.strBusinessID = strCompId;
                objErrors.Error = "Issuer Zip code is missing";
                errorlist.Add(objErrors);
                returnStatus = false;
            }

            return returnStatus;
        }

        /// <summary>
        /// Runs a new (non-replacement) filing. It stores the inputs in fields, writes one XML file
        /// per distinct form type, zips the files and deletes the loose copies. It returns m_err,
        /// which this method does not fill itself. valid_Count and validComp report back the number
        /// of files written and the log.
        /// </summary>
        public List<ErrorUtilities> composeXML(string strYear, TransmitterInfo transmitter1099, List<IssuerData> issuerList, List<_1099grid> lst1099List, ref string strFile, Preparer pr, ref List<string> validComp, ref int valid_Count, bool dontIncludeUnder)
        {
            FileUtilities fu = new FileUtilities();
            WinRegistry reg = new WinRegistry();
            PublicVariables pv = new PublicVariables();
            StringUtilities su = new StringUtilities();

            preaparer = pr;

            List<string> samplelist = new List<string>();
            List<ErrorUtilities> rtnList = new List<ErrorUtilities>();


            issuerCnt = issuerList.Count();
            invalid_count = 0;

            strTaxYear = strYear;
            transmitter = transmitter1099;
            strTcc = transmitter1099.TCC;

            _1099list = lst1099List;

            IssuerDataList = issuerList;

            m_dontIncludeUnder = dontIncludeUnder;

            // The customer ID read from the registry becomes part of the zip file name.
            reg.readCustomerId(ref strCustomerId);
            strDataPath = pv.GetDataPath();
            strCompPath = strDataPath;

            List<string> type1099 = new List<string>();

            // Collects every distinct form type across all companies. Union keeps the first
            // occurrence, putting the current grid's types before earlier ones. For example, grid
            // A {NEC, MISC} then grid B {MISC, INT} gives [NEC, MISC] and then [MISC, INT, NEC].
            foreach (_1099grid gridItem in lst1099List)
            {
                type1099 = gridItem.list1099.Union(type1099).ToList();
            }

            // Three header lines come first. Index 1 is a placeholder that is overwritten below
            // with the total once every file has been written.
            m_validComp.Add("Valid 1099 Filling from " + DateTime.Now.ToShortDateString() + " - ");
            m_validComp.Add("");
            m_validComp.Add("Total companies = ");
            foreach (string intem in type1099)
            {
                m_validComp.Add("Valid " + intem);
                // Each form type can add zero, one or two file names, depending on whether any
                // company lists it and whether cutFile is set.
                samplelist.AddRange(createNewXML(intem));
            }

            m_validComp[1] = "Total companies = " + totalFileSent;

            validComp = m_validComp;

            string RandomID = su.RandomPassword();

            valid_Count = m_valid_count;
            // No zip or message is produced when no file was written. For example, with companyID
            // C01, customer 77 and random part x9, the zip is strCompPath +
            // "C01_4.0_1099_Filing_77(x9).zip".
            if (valid_Count > 0)
            {
                strZipFileName = this.strCompPath + transmitter.companyID + "_4.0_1099_Filing_" + strCustomerId + "(" + RandomID + ")" + ".zip";
                fu.AddFileList(samplelist, strZipFileName);
                strFile = strZipFileName;
                // The individual XML files are removed only after they have been added to the zip.
                fu.deleteFiles(samplelist);

                MessageBox.Show("Email created" + "\r\n" + "Please attach latest file build and attach with client email.");
            }
            rtnList = m_err;
            return rtnList;
        }

        /// <summary>
        /// Same flow as composeXML, but first marks the run as a replacement. replaceTrans true
        /// sets m_replaceTrans, which also writes PreviousReceiptId. False sets m_replaceSub, which
        /// only switches the processing code to R.
        /// </summary>
        public List<ErrorUtilities> composeXML_Replace(string strYear, TransmitterInfo transmitter1099, List<IssuerData> issuerList, List<_1099grid> lst1099List, ref string strFile, Preparer pr, ref List<string> validComp, ref int valid_Count, bool replaceTrans, string replaceID, bool dontIncludeUnder)
        {
            FileUtilities fu = new FileUtilities();
            WinRegistry reg = new WinRegistry();
            PublicVariables pv = new PublicVariables();
            StringUtilities su = new StringUtilities();

            preaparer = pr;

            List<string> samplelist = new List<string>();


            issuerCnt = issuerList.Count();
            invalid_count = 0;

            strTaxYear = strYear;
            transmitter = transmitter1099;
            strTcc = transmitter1099.TCC;

            _1099list = lst1099List;

            IssuerDataList = issuerList;

            reg.readCustomerId(ref strCustomerId);
            strDataPath = pv.GetDataPath();
            strCompPath = strDataPath;

            if (replaceTrans)
            { m_replaceTrans = true; }
            else
            { m_replaceSub = true; }

            m_replaceRecieptID = replaceID;

            m_dontIncludeUnder = dontIncludeUnder;


            List<string> type1099 = new List<string>();

            foreach (_1099grid gridItem in lst1099List)
            {
                type1099 = gridItem.list1099.Union(type1099).ToList();
            }

            m_validComp.Add("Valid 1099 Filling from " + DateTime.Now.ToShortDateString() + " - ");
            m_validComp.Add("");
            m_validComp.Add("Total companies = ");
            foreach (string intem in type1099)
            {
                m_validComp.Add("Valid " + intem);
                samplelist.AddRange(createNewXML(intem));
            }

            m_validComp[1] = "Total companies = " + totalFileSent;

            validComp = m_validComp;

            string RandomID = su.RandomPassword();



            valid_Count = m_valid_count;
            if (valid_Count > 0)
            {
                strZipFileName = this.strCompPath + transmitter.companyID + "_4.0_1099_Filing_" + strCustomerId + "(" + RandomID + ")" + ".zip";
                fu.AddFileList(samplelist, strZipFileName);
                strFile = strZipFileName;
                fu.deleteFiles(samplelist);

                MessageBox.Show("Email created" + "\r\n" + "Please attach latest file build and attach with client email.");
            }

            return m_err;
        }



    #region MISC file creation
    
        /// <summary>
        /// Writes the XML for one form type covering every company that lists it and returns the
        /// file names written. The list is empty when no company has that type. The manifest's
        /// TransmittedReceiptCnt is first written as 0 and fixed by reloading the saved file,
        /// because the count is known only after all submissions are written.
        /// </summary>
        public List<string> createNewXML(string current1099Type)
        {
            List<string> rtnList = new List<string>();
            string rtnData = "";
            m_totalRcpntCnt = 0;

            List<_1099grid> ll = _1099list.Where(t => t.list1099.Any(c => c == current1099Type)).ToList();
            if (ll.Count() != 0)
            {
                // generate_transmissionID must return at least 13 characters, since the first 13
                // are taken for the file name below.
                uniqueTransmissionID = transmissionID.generate_transmissionID(strTcc).ToString();

                // Date part of the file name: the short date with its slashes removed, so its
                // exact form depends on the current culture.
                String date_DD = System.DateTime.Now.ToShortDateString().Replace("/", "");

                // For example, type "1099 NEC" with a transmission ID starting "1234567890.12"
                // gives "1099NEC_123456789012_" + date + ".xml".
                strFileName = current1099Type.Replace(" ", "") + "_" + uniqueTransmissionID.Substring(0, 13).Replace(".", "") + "_" + date_DD  + ".xml";
                rtnData = strFileName;

                // An older file with the same name is removed before writing, so a rerun replaces
                // it instead of failing.
                if (System.IO.File.Exists(strFileName))
                {
                    System.IO.File.Delete(strFileName);
                }
                // UTF8Encoding(false) writes no byte-order mark; the XML declaration is written by
                // hand as a processing instruction on the next line.
                XmlTextWriter xmlWriter = new XmlTextWriter(strFileName, new UTF8Encoding(false));
                xmlWriter.Formatting = System.Xml.Formatting.Indented;
                //Write beginning of xml
                xmlWriter.WriteProcessingInstruction("xml", "version='1.0' encoding='UTF-8'");
                xmlWriter.WriteStartElement("IRS1099R");
                //Write namespaces
                xmlWriter.WriteAttributeString("xmlns", "http://www.w3.org/2000/09/xmldsig#");
                xmlWriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance");
                xmlWriter.WriteAttributeString("xsi:schemaLocation", "IRS/SchemaLocation/IRS1099R.xsd");
                
                //Transmission Manifest
                xmlWriter.WriteStartElement("IRSTransmissionManifest");
                // The company count is passed as IssuerCnt; ComposeTransmissionManifest closes the
                // IRSTransmissionManifest element that was just opened.
                ComposeTransmissionManifest(ref xmlWriter, uniqueTransmissionID, ll.Count().ToString());
                
                ComposeSubmission1Grp(ref xmlWriter, ll, current1099Type);
                // Closing the writer also closes the still-open root element, so the file can be
                // loaded again right away.
                xmlWriter.Close();

                var doc = new XmlDocument();
                doc.Load(rtnData);
                var ns = new XmlNamespaceManager(doc.NameTable);
                // Elements sit in a default namespace, so XPath has to reach them through a prefix
                // mapped to that namespace; an unprefixed path would find nothing.
                ns.AddNamespace("ram", "http://www.w3.org/2000/09/xmldsig#");
                var node = doc.SelectSingleNode("//ram:IRSTransmissionManifest/ram:TransmittedReceiptCnt", ns);
                if (node != null) node.InnerText = m_totalRcpntCnt.ToString();
                doc.Save(rtnData);

                m_valid_count++;
                rtnList.Add(rtnData);




                //Cut into multiple files bases on total object
                if (cutFile)
                {
                    // Companies already written are skipped, so the second file holds only the
                    // ones left over.
                    HashSet<string> addedIds = new HashSet<string>(m_addedCompany.Select(a => a.companyId));
                    ll = ll.Where(t => !addedIds.Contains(t.companyId)).ToList();

                    uniqueTransmissionID = transmissionID.generate_transmissionID(strTcc).ToString();

                    String date_DD1 = System.DateTime.Now.ToShortDateString().Replace("/", "");

                    strFileName = current1099Type.Replace(" ", "") + "_" + uniqueTransmissionID.Substring(0, 13).Replace(".", "") + "_" + date_DD1 + ".xml";
                    rtnData = strFileName;

                    if (System.IO.File.Exists(strFileName))
                    {
                        System.IO.File.Delete(strFileName);
                    }
                    xmlWriter = new XmlTextWriter(strFileName, new UTF8Encoding(false));
                    xmlWriter.Formatting = System.Xml.Formatting.Indented;
                    //Write beginning of xml
                    xmlWriter.WriteProcessingInstruction("xml", "version='1.0' encoding='UTF-8'");
                    xmlWriter.WriteStartElement("IRS1099R");
                    //Write namespaces
                    xmlWriter.WriteAttributeString("xmlns", "http://www.w3.org/2000/09/xmldsig#");
                    xmlWriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance");
                    xmlWriter.WriteAttributeString("xsi:schemaLocation", "IRS/SchemaLocation/IRS1099R.xsd");

                    //Transmission Manifest
                    xmlWriter.WriteStartElement("IRSTransmissionManifest");
                    // The second file repeats the same steps with a new transmission ID and the
                    // reduced company list.
                    ComposeTransmissionManifest(ref xmlWriter, uniqueTransmissionID, ll.Count().ToString());

                    ComposeSubmission1Grp(ref xmlWriter, ll, current1099Type);
                    xmlWriter.Close();

                    // Reuses the same XmlDocument; Load replaces its content with the second file
                    // before the receipt count is patched.
                    doc.Load(rtnData);
                    ns = new XmlNamespaceManager(doc.NameTable);
                    ns.AddNamespace("ram", "http://www.w3.org/2000/09/xmldsig#");
                    node = doc.SelectSingleNode("//ram:IRSTransmissionManifest/ram:TransmittedReceiptCnt", ns);
                    if (node != null) node.InnerText = m_totalRcpntCnt.ToString();
                    doc.Save(rtnData);

                    m_valid_count++;
                    rtnList.Add(rtnData);
                }
            }
            return rtnList;
        }
    #endregion

        
        #region Compose transmission records

        /// <summary>
        /// Writes the children of the already-open IRSTransmissionManifest element and then closes
        /// it. The issuerCnt parameter, not the field of the same name, is written; createNewXML
        /// passes the number of companies in the file.
        /// </summary>
        private void ComposeTransmissionManifest(ref XmlTextWriter xmlWriter, string uniqueTransmissionID, string issuerCnt)
        {
            xmlWriter.WriteElementString("RecordSequenceCode", "1");
            
            xmlWriter.WriteElementString("UniqueTransmissionId", uniqueTransmissionID);
            xmlWriter.WriteElementString("TaxYear", strTaxYear);
            xmlWriter.WriteElementString("DocumentType", "R");
            // Either replacement flag switches the processing code from N to R.
            if (m_replaceTrans || m_replaceSub)
            {
                xmlWriter.WriteElementString("ProcessingCode", "R");
            }
            else
            {
                xmlWriter.WriteElementString("ProcessingCode", "N");
            }
            xmlWriter.WriteElementString("ReceiptId", "1");
            // Only a transmission replacement carries the earlier receipt ID, and that ID is also
            // recorded in the validity log.
            if (m_replaceTrans)
            {
                xmlWriter.WriteElementString("PreviousReceiptId", m_replaceRecieptID);
                m_validComp.Add("Previous receipt ID = " + m_replaceRecieptID);
            }
            
            xmlWriter.WriteStartElement("Transmitter");
            xmlWriter.WriteElementString("TIN", transmitter.TIN);
            xmlWriter.WriteElementString("TINSubmittedTypeCd", transmitter.TINSubmittedTypeCd);
            xmlWriter.WriteElementString("TransmitterControlCode", transmitter.TCC);
            
            xmlWriter.WriteElementString("ForeignEntityInd", "0");

            xmlWriter.WriteElementString("PersonNm", transmitter.PersonNm);
            // Nesting is Transmitter > TransmitterUSAddressGrp > USAddress (business name), then
            // USAddressGrp > USAddress (street, city, state, ZIP). The three EndElement calls
            // after the ZIP close USAddress, USAddressGrp and TransmitterUSAddressGrp.
            xmlWriter.WriteStartElement("TransmitterUSAddressGrp");
            xmlWriter.WriteStartElement("USAddress");
            xmlWriter.WriteElementString("BusinessName", transmitter.BusinessName);
            xmlWriter.WriteEndElement();
            xmlWriter.WriteStartElement("USAddressGrp");
            xmlWriter.WriteStartElement("USAddress");
            xmlWriter.WriteElementString("AddressLine1Txt", transmitter.AddressLine1Txt);
            // The second address line is left out completely when it is empty, instead of being
            // written as an empty element.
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
            xmlWriter.WriteStartElement("ContactInformationGrp");
            xmlWriter.WriteElementString("ContactNm", transmitter.contactPersonNm);
            xmlWriter.WriteEndElement();
            xmlWriter.WriteElementString("ContactEmailAddressTxt", transmitter.contactEmail);
            xmlWriter.WriteElementString("ContactTelephoneNum", transmitter.contactPhoneNum);
            // Closes Transmitter; the elements that follow are siblings of it inside the manifest.
            xmlWriter.WriteEndElement();
            xmlWriter.WriteElementString("TransmissionFileTypeCode", "MISC");
            xmlWriter.WriteElementString("TotalPaymentAmt", "0");
            xmlWriter.WriteElementString("IssuerCnt", issuerCnt);
            xmlWriter.WriteElementString("PartAIndicator", "0");
            xmlWriter.WriteElementString("SoftwareId", "066");
            xmlWriter.WriteElementString("VendorCd", "0");
            // Placeholder; createNewXML overwrites it with m_totalRcpntCnt after reloading the
            // file.
            xmlWriter.WriteElementString("TransmittedReceiptCnt", "0");
            // Closes IRSTransmissionManifest, which createNewXML opened before calling this
            // method.
            xmlWriter.WriteEndElement();
            
        }

        #endregion

        #region Compose ReceiptControlBlock

        /// <summary>
        /// Writes one Submission element per company into the open root element. Receipt IDs
        /// restart at 1 for each file and go up by one per company, so three companies get 1, 2 and
        /// 3. Each written company is also logged and appended to m_addedCompany.
        /// </summary>
        private void ComposeSubmission1Grp(ref XmlTextWriter xmlWriter, List<_1099grid> companyList, string current1099Type)
        {
            int receiptID = 1; 
            foreach (_1099grid grid in companyList)
            {
                long slipTotal = 1;
                if (slipTotal < 100000000)
                {
                    xmlWriter.WriteStartElement("Submission");
                    // Holds the company of the Submission being written while the header and
                    // detail are composed.
                    strCompanyID = grid.companyId;
                    ComposeSubmission1Header(ref xmlWriter, current1099Type, grid.companyId, receiptID);

                    m_validComp.Add("For company id - " + grid.companyId + " file is valid - " + grid.companyName);
                    m_validComp.Add("Receipt ID = " + receiptID.ToString());

                    ComposeIRSubmission1Detail(ref xmlWriter, current1099Type, grid.companyId);
                    xmlWriter.WriteEndElement();
                    // Incremented only after a company's Submission is complete, so the header and
                    // the log line share the same receipt ID.
                    receiptID++;

                    m_addedCompany.Add(grid);
                }
                else
                {
                    cutFile = true;
                    break;
                }
            }
            // A blank line in the log separates this file's companies from the next block.
            m_validComp.Add("");
        }
        #endregion
    }
}
