/*
 * Builds one XML return file for each record returned for a quarter and year, after checking the
 * record's fields. Records that pass are zipped into a single dated archive, and their loose XML
 * files are then deleted. composeXML drives this flow: for each record it first sets the shared
 * fields strFileName and ca, and only then calls validateCACompany and createNewXML, which read
 * those fields instead of taking parameters, so that order must be kept. readXML scans a written
 * file with a forward-only reader and pairs contact-name text with per-employee wage text into
 * report rows. addToXML reopens the file named by strFileName and appends a child under the first
 * ReturnHeader it finds.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

using System.Net.Sockets;
using System.IO;
using WELSANOR;
using System.Linq;
using System.Xml;
namespace TorsaVan
{
    class XMLCA : XMLutilities   //Inherits the XMLUtilities class
    {
        //Create the the xml file name with full path
        private string strFileName;
        /// <summary>
        /// Set only when at least one record passes validation; it holds the full path of the zip
        /// that bundles this run's valid files.
        /// </summary>
        private string strZipFileName;
        /// <summary>
        /// Prefix for every output path. The transmitter id is appended to it with no separator in
        /// between, so the folder boundary depends on this value ending in its own separator.
        /// </summary>
        private string strDataPath;
        /// <summary>
        /// Folder for the current transmitter, rebuilt on each composeXML call, for example data
        /// path "D:\Data\" and transmitter "T1" give "D:\Data\T1\".
        /// </summary>
        private string strCompPath;
        private string strReturnData;
        /// <summary>
        /// Filled through a ref argument in the constructor and used as the leading part of both
        /// each XML file name and the zip name.
        /// </summary>
        private string strCustomerId;
        /// <summary>
        /// Record currently being processed. composeXML assigns it before validation and writing,
        /// and both validateCACompany and createNewXML read every field from here.
        /// </summary>
        private CAdata ca;
        /// <summary>
        /// Incremented once per record in composeXML and never reset there, so on a reused instance
        /// it keeps counting across calls.
        /// </summary>
        private int fileCounter;
        public XMLCA()
        {
            //read Data path and customer ID from registry and assign to local variables
            PublicVariables pv = new PublicVariables();
            WinRegistry wr = new WinRegistry();
            // The counter starts at zero only here, which is why its total spans every composeXML
            // call made on the same object.
            fileCounter = 0;
            strDataPath = pv.GetDataPath();
            // The customer id arrives through the ref parameter; whatever value readCustomerId
            // leaves in it becomes part of every file name built later.
            wr.readCustomerId(ref strCustomerId);
        }

        /// <summary>
        /// Compose the XML File with the data that is read from the database
        /// </summary>
        public override List<ErrorUtilities> composeXML(string strQtr, string strYear, string strTransmitterID, List<string> lstEmpList, ref string strFile, PreparerInfo pr, ref List<string> validComp, string nameControl)
        {
            CA ReadData = new CA();
            FileUtilities FileUtil = new FileUtilities();
            List<ErrorUtilities> err = new List<ErrorUtilities>();
            int valid_count = 0, invalid_count = 0;
            List<CAdata> lstCAdata = new List<CAdata>();
            // Each element of the returned list is handled independently below and gets its own
            // file name, validation pass and, if valid, its own XML file.
            lstCAdata = ReadData.createXML(strQtr, strYear, strTransmitterID, lstEmpList);
            // Recomputed on every call, so the transmitter passed in decides which folder both the
            // XML files and the zip land in.
            strCompPath = strDataPath + strTransmitterID + "\\";
            Progress frmprogress = new Progress();
            List<string> files = new List<string>();
            List<string> invalidfiles = new List<string>();
           
            
            List<string> valid = new List<string>();

            // The lambda updates the counters and lists declared above, and the zip and cleanup
            // steps after the loop depend on those totals.
            lstCAdata.ForEach(ca1 =>
            {
                fileCounter = fileCounter + 1;
                // Must precede the validation call, because validateCACompany and createNewXML
                // take the record from this field rather than from an argument.
                this.ca = ca1;
                // Dashes are stripped from the state EIN for the name, for example customer "C9"
                // and EIN "123-4567" give "C9_1234567_CAWAGE.xml". Two records whose EINs match
                // once dashes are removed map to the same path, and the later write replaces the
                // earlier file.
                strFileName = strCompPath +strCustomerId+"_"+ ca1.strStateEIN.Replace("-", "") + "_CAWAGE.xml";
                // All errors from every record accumulate in the same err list, so the caller
                // receives the failures for every record in one result.
                if (validateCACompany(ca1.strCompanyId, ref err))
                {
                    // Tab-separated id and business name, handed back to the caller through
                    // validComp as the list of records that produced a file.
                    valid.Add(ca1.strCompanyId + "\t" + ca1.strBusinessName1);
                    files.Add(strFileName);
                    // Writes to the strFileName set just above; a file already at that path is
                    // deleted first.
                    this.createNewXML();
                    valid_count++;
                }
                else
                {

                    // No file is written for a failed record in this call; its path is kept only
                    // so the cleanup after the loop passes it to deleteFiles.
                    invalidfiles.Add(strFileName);
                    // One modal box is shown per failed record, and processing of the next record
                    // waits until it is dismissed.
                    MessageBox.Show("Company ID: " + ca1.strCompanyId.ToString() + " failed validation. Please check 'InvalidComp.txt' file in Data folder", "Validation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    invalid_count++;

                }
            });

            //compose the zipfile name and add files
            if (valid_count > 0)
            {
                // The date part is month, day and four-digit year with no separators, so two runs
                // on the same day for the same transmitter produce the same zip name.
                strZipFileName = strCompPath+strCustomerId + "_" + DateTime.Now.ToString("MMddyyyy") + "_CAWAGE.zip";
                // The XML files are zipped before deleteFiles runs on the next lines; reversing
                // these steps would leave nothing to add to the archive.
                FileUtil.AddFileList(files, strZipFileName);
                // strFile is assigned only on this path, so when no record is valid the caller's
                // ref value is left as it was.
                strFile = strZipFileName;
                FileUtil.deleteFiles(files);
            }


            if (invalid_count > 0)
            {
                // Runs only when at least one record failed, and passes that record's computed
                // path, which may hold a file left from an earlier run.
                FileUtil.deleteFiles(invalidfiles);
            }
            
            // The caller's reference is replaced with the new list rather than having entries
            // appended, so any list it passed in is not extended.
            validComp = valid;
            // Returned even when every record passed, in which case the list is empty.
            return err;

        }


       /// <summary>
       /// Validates the Company
       /// </summary>
        public bool validateCACompany(string strCompId, ref List<ErrorUtilities> errorlist)
        {
            // Used only for the alphabetic checks on employee first and last names further down.
            StringUtilities su = new StringUtilities();
            //Check for validation
            bool blFlag = true;

            //Validations
            if (ca.strStateEIN.Length.Equals(0))
            {
                // Every check runs whether or not an earlier one failed, so a single record can
                // add many errors. Each field is read through Length, so every field tested must
                // be a non-null string.
                ErrorUtilities err = new ErrorUtilities();
                err.strBusinessID = strCompId;
                err.Error = "State EIN can't be blank.";
                errorlist.Add(err);
                blFlag = false;
            }

            // Length is measured before dashes are removed, so "123-4567" counts as 8 characters
            // and passes, while a 9-character value with a dash fails.
            if (ca.strStateEIN.Length > 8)
            {
                ErrorUtilities err1 = new ErrorUtilities();
                err1.strBusinessID = strCompId;
                err1.Error = "State EIN can't be greater than 8 characters.";
                errorlist.Add(err1);
                blFlag = false;
            }

            if (ca.strBusinessName1.Length.Equals(0))
            {
                ErrorUtilities err2 = new ErrorUtilities();
                err2.strBusinessID = strCompId;
                err2.Error = "Business Name can't be blank.";
                errorlist.Add(err2);
                blFlag = false;
            }


            if (ca.strCity.Length.Equals(0))
            {
                ErrorUtilities err3 = new ErrorUtilities();
                err3.strBusinessID = strCompId;
                err3.Error = "City can't be blank.";
                errorlist.Add(err3);
                blFlag = false;
            }

            if (ca.strAddressLine1.Length.Equals(0))
            {
                ErrorUtilities err4 = new ErrorUtilities();
                err4.strBusinessID = strCompId;
                err4.Error = "Address line can't be blank.";
                errorlist.Add(err4);
                blFlag = false;
            }

            if (ca.strZipCode.Length.Equals(0))
            {
                ErrorUtilities err5 = new ErrorUtilities();
                err5.strBusinessID = strCompId;
                err5.Error = "Zip Code can't be blank.";
                errorlist.Add(err5);
                blFlag = false;
            }


            if (ca.strPreparerBusinessName.Length.Equals(0))
            {
                ErrorUtilities err6 = new ErrorUtilities();
                err6.strBusinessID = strCompId;
                err6.Error = "Preparer Business Name can't be blank.";
                errorlist.Add(err6);
                blFlag = false;
            }

            if (ca.strPreparerAddressLine.Length.Equals(0))
            {
                ErrorUtilities err7 = new ErrorUtilities();
                err7.strBusinessID = strCompId;
                err7.Error = "Preparer Address line can't be blank.";
                errorlist.Add(err7);
                blFlag = false;
            }

            if (ca.strPreparerCity.Length.Equals(0))
            {
                ErrorUtilities err8 = new ErrorUtilities();
                err8.strBusinessID = strCompId;
                err8.Error = "Preparer City can't be blank.";
                errorlist.Add(err8);
                blFlag = false;
            }

            if (ca.strPreparerStateOrProvince.Length.Equals(0))
            {
                ErrorUtilities err9 = new ErrorUtilities();
                err9.strBusinessID = strCompId;
                err9.Error = "Preparer State Name can't be blank.";
                errorlist.Add(err9);
                blFlag = false;
            }

            if (ca.strPreparerZipCode.Length.Equals(0))
            {
                ErrorUtilities err10 = new ErrorUtilities();
                err10.strBusinessID = strCompId;
                err10.Error = "Preparer Zip Code can't be blank.";
                errorlist.Add(err10);
                blFlag = false;
            }

            if (ca.strPreparerPhoneNumber.Length.Equals(0))
            {
                ErrorUtilities err11 = new ErrorUtilities();
                err11.strBusinessID = strCompId;
                err11.Error = "Preparer Phone number can't be blank.";
                errorlist.Add(err11);
                blFlag = false;
            }

      
            // Together with the blank check, this allows a phone value of 1 to 10 characters; the
            // characters themselves are not checked.
            if (ca.strPreparerPhoneNumber.Length > 10)
            {
                ErrorUtilities err12 = new ErrorUtilities();
                err12.strBusinessID = strCompId;
                err12.Error = "Preparer Phone number can't be greater than 10 numbers.";
                errorlist.Add(err12);
                blFlag = false;
            }

            if (ca.strContactFax.Length.Equals(0))
            {
                ErrorUtilities err13 = new ErrorUtilities();
                err13.strBusinessID = strCompId;
                err13.Error = "Contact Fax Number  can't be blank.";
                errorlist.Add(err13);
                blFlag = false;
            }

            // Combined with the next check, the fax value must be exactly 10 characters. A blank
            // fax raises both the blank error and the shorter-than-10 error.
            if (ca.strContactFax.Length > 10)
            {
                ErrorUtilities err14 = new ErrorUtilities();
                err14.strBusinessID = strCompId;
                err14.Error = "Contact Fax Number can't be greater than 10 numbers.";
                errorlist.Add(err14);
                blFlag = false;
            }

            if (ca.strContactFax.Length < 10)
            {
                ErrorUtilities err16 = new ErrorUtilities();
                err16.strBusinessID = strCompId;
                err16.Error = "Contact Fax Number can't be less than 10 numbers.";
                errorlist.Add(err16);
                blFlag = false;
            }

            if (ca.strContactFirstName.Length.Equals(0))
            {
                ErrorUtilities err17 = new ErrorUtilities();
                err17.strBusinessID = strCompId;
                err17.Error = "Contact First Name can't be blank";
                errorlist.Add(err17);
                blFlag = false;
            }

            if (ca.strContactEmailAddress.Length.Equals(0))
            {
                ErrorUtilities err18 = new ErrorUtilities();
                err18.strBusinessID = strCompId;
                err18.Error = "Contact Email Address can't be blank";
                errorlist.Add(err18);
                blFlag = false;
            }

            if (ca.strContactLastName.Length.Equals(0))
            {
                ErrorUtilities err19 = new ErrorUtilities();
                err19.strBusinessID = strCompId;
                err19.Error = "Contact Last Name can't be blank";
                errorlist.Add(err19);
                blFlag = false;
            }

            // There is no separate blank check for the preparer TIN, so an empty value is reported
            // only by the shorter-than-9 check below, which requires exactly 9 characters overall.
            if (ca.strPreparerTIN.Length > 9)
            {
                ErrorUtilities err20 = new ErrorUtilities();
                err20.strBusinessID = strCompId;
                err20.Error = "Preparer TIN can't be greater than 9 numbers.";
                errorlist.Add(err20);
                blFlag = false;
            }

            if (ca.strPreparerTIN.Length < 9)
            {
                ErrorUtilities err21 = new ErrorUtilities();
                err21.strBusinessID = strCompId;
                err21.Error = "Preparer TIN can't be less than 9 numbers.";
                errorlist.Add(err21);
                blFlag = false;
            }

            // Every employee of the record is checked, and one bad employee makes the whole record
            // invalid.
            for (int i = 0; i < ca.strEmpList.Count; i++)
            {
                if (ca.strEmpList[i].strFirstName.Length.Equals(0))
                {
                    ErrorUtilities err22 = new ErrorUtilities();
                    err22.strBusinessID = strCompId;
                    err22.Error = "Employee First Name is blank - "+ca.strEmpList[i].strSSN+". Please check the employee record.";
                    errorlist.Add(err22);
                    blFlag = false;
                }

                // Spaces are removed before the alphabetic test, so "Mary Ann" is tested as
                // "MaryAnn" and names with spaces can still pass.
                if (!su.IsValidAlpha(ca.strEmpList[i].strFirstName.Replace(" ", "")))
                {
                    ErrorUtilities err23 = new ErrorUtilities();
                    err23.strBusinessID = strCompId;
                    err23.Error = "First Name contains special characters "+ca.strEmpList[i].strSSN+ " with Emp ID "+ca.strEmpList[i].strEmpID+"Please correct and generate the file again.";
                    errorlist.Add(err23);
                    blFlag = false;
                }


                if (ca.strEmpList[i].strLastName.Length.Equals(0))
                {
                    ErrorUtilities err24 = new ErrorUtilities();
                    err24.strBusinessID = strCompId;
                    err24.Error = "Employee Last Name is blank- " + ca.strEmpList[i].strSSN + ". Please check the employee record.";
                    errorlist.Add(err24);
                    blFlag = false;
                }

                if (!su.IsValidAlpha(ca.strEmpList[i].strLastName.Replace(" ", "")))
                {
                    ErrorUtilities err25 = new ErrorUtilities();
                    err25.strBusinessID = strCompId;
                    err25.Error = "Last Name contains special characters " + ca.strEmpList[i].strSSN + ". Please correct and generate the file again.";
                    errorlist.Add(err25);
                    blFlag = false;
                }


                // Any SSN length other than 9, whether shorter or longer, marks the whole record
                // invalid with the message below.
                if (!ca.strEmpList[i].strSSN.Length.Equals(9)) {
                    ErrorUtilities err27 = new ErrorUtilities();
                    err27.strBusinessID = strCompId;
                    err27.Error = "SSN length is less than 10.The Employee " + ca.strEmpList[i].strFirstName + ", " + ca.strEmpList[i].strLastName + "  receives less than $50 in quarter - will still be reporting wages but not their ssn";
                    errorlist.Add(err27);
                    blFlag = false;
                }    
            }

            // True only when none of the checks above added an error for this record.
            return blFlag;
        }


        /// <summary>
        /// Create new XML file with Object data
        /// </summary>
        public override bool createNewXML()
        {
            XmlDocument doc = new XmlDocument();
            XmlTextWriter xmlTxtWriter;
            //Delete File if it exists..
            try
            {
                // A failed delete is only written to the console and writing continues, so an
                // error from opening the file surfaces at the writer constructor instead.
                if (File.Exists(strFileName))
                {
                    File.Delete(strFileName);
                }
            }
            catch (Exception e)
            {
                Console.WriteLine(e);
            }
           
            //Create file
            xmlTxtWriter = new XmlTextWriter(strFileName, System.Text.Encoding.UTF8);
            // Indented output places each element on its own line, which affects how readXML sees
            // whitespace between elements.
            xmlTxtWriter.Formatting = Formatting.Indented;

      
            //Compose the XML file
            xmlTxtWriter.WriteProcessingInstruction("xml", "version='1.0' encoding='UTF-8'");
            // Root element of the return; every element written below is nested inside it until
            // the final closing call.
            xmlTxtWriter.WriteStartElement("QTReturn");
            
                xmlTxtWriter.WriteAttributeString("DocumentCount", ca.strDocumentCount);
                // The namespace declarations are written as ordinary attributes on the root,
                // together with a fixed returnVersion literal.
                xmlTxtWriter.WriteAttributeString("xmlns", "http://www.irs.gov/efile");
                xmlTxtWriter.WriteAttributeString("returnVersion", "2019v1.1");
                xmlTxtWriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance");
                xmlTxtWriter.WriteElementString("ContentLocation", ca.strContentLocation);
                // The header's documentId is the same value later written on the IRS941 element.
                xmlTxtWriter.WriteStartElement("ReturnHeader");
                    xmlTxtWriter.WriteAttributeString("documentId", ca.strDocumentId);
                    xmlTxtWriter.WriteElementString("TaxPeriodBeginDate", ca.strTaxPeriodBeginDate);
                    xmlTxtWriter.WriteElementString("TaxPeriodEndDate", ca.strTaxPeriodEndDate);
                            // Preparer details are taken from the record as they are, with the TIN
                            // nested in its own group holding the type and the number.
                            xmlTxtWriter.WriteStartElement("Preparer");
                            xmlTxtWriter.WriteElementString("BusinessName", ca.strPreparerBusinessName);
                            xmlTxtWriter.WriteElementString("AddressLine", ca.strPreparerAddressLine);
                            xmlTxtWriter.WriteElementString("City", ca.strPreparerCity);
                            xmlTxtWriter.WriteElementString("StateOrProvince", ca.strPreparerStateOrProvince);
                            xmlTxtWriter.WriteElementString("ZipCode", ca.strPreparerZipCode);
                            xmlTxtWriter.WriteElementString("PhoneNumber", ca.strPreparerPhoneNumber);
                                xmlTxtWriter.WriteStartElement("TIN");
                                xmlTxtWriter.WriteElementString("TypeTIN", ca.strPreparerTypeTIN);
                                xmlTxtWriter.WriteElementString("TIN", ca.strPreparerTIN);
                                xmlTxtWriter.WriteEndElement();  //End of TIN
                            xmlTxtWriter.WriteEndElement();  //End of Preparer
                            xmlTxtWriter.WriteElementString("ReturnQuarter", ca.strReturnQuarter);
                            xmlTxtWriter.WriteElementString("Taxyear", ca.strTaxyear);
                            xmlTxtWriter.WriteElementString("SoftwareId", ca.strSoftwareId);
                            xmlTxtWriter.WriteElementString("ReturnType", ca.strReturnType);
                            // Business and EmployerName are written as elements that hold the
                            // groups that follow them.
                            xmlTxtWriter.WriteStartElement("Business");
                                xmlTxtWriter.WriteStartElement("Action");
                                xmlTxtWriter.WriteElementString("ActionType", ca.strAction);
                                xmlTxtWriter.WriteElementString("Reason", ca.strReason);
                                xmlTxtWriter.WriteEndElement();  //End of Action
                                xmlTxtWriter.WriteStartElement("EmployerIdentification");
                                xmlTxtWriter.WriteElementString("EINType", ca.strTypeStateEIN);
                                // Written as stored, with any dashes kept, while the file name
                                // uses the dash-free form of the same value.
                                xmlTxtWriter.WriteElementString("StateEin", ca.strStateEIN);
                                xmlTxtWriter.WriteElementString("StateEinExtension", ca.strStateEINExtension);
                                xmlTxtWriter.WriteEndElement();
                            xmlTxtWriter.WriteEndElement();  //End of Business
                            xmlTxtWriter.WriteStartElement("EmployerName");
                                xmlTxtWriter.WriteStartElement("USAddress");
                                xmlTxtWriter.WriteElementString("BusinessName", ca.strBusinessName1);
                                xmlTxtWriter.WriteElementString("AddressLine", ca.strAddressLine1);
                                xmlTxtWriter.WriteElementString("City", ca.strCity);
                                // The employer state is a fixed literal, not a value taken from
                                // the record.
                                xmlTxtWriter.WriteElementString("StateOrProvince", "CA");
                                xmlTxtWriter.WriteElementString("ZipCode", ca.strZipCode);
                                xmlTxtWriter.WriteEndElement();
                            xmlTxtWriter.WriteEndElement();  //End of EmployerName
                            xmlTxtWriter.WriteStartElement("ContactInformation");
                                xmlTxtWriter.WriteStartElement("ContactNameGrp");
                                xmlTxtWriter.WriteElementString("PersonFirstName", ca.strContactFirstName);
                                // The middle name element is left out entirely when the value is
                                // empty, instead of being written as an empty element.
                                if (ca.strContactMiddleName.Length!=0) xmlTxtWriter.WriteElementString("PersonMiddleName", ca.strContactMiddleName);
                                xmlTxtWriter.WriteElementString("PersonLastName", ca.strContactLastName);
                                xmlTxtWriter.WriteElementString("StreetAddress", ca.strContactStreetAddress);
                                xmlTxtWriter.WriteElementString("City", ca.strContactCity);
                                xmlTxtWriter.WriteElementString("StateOrProvince", ca.strContactStateOrProvince);
                                xmlTxtWriter.WriteElementString("ZipCode", ca.strContactZipCode);
                                xmlTxtWriter.WriteElementString("PhoneNumber", ca.strContactPhoneNumber);
                                xmlTxtWriter.WriteEndElement();
                                // A second PhoneNumber, taken from a different field, sits
                                // directly under ContactInformation, outside ContactNameGrp.
                                xmlTxtWriter.WriteElementString("PhoneNumber", ca.strContactPhone);
                                xmlTxtWriter.WriteElementString("FaxNumber", ca.strContactFax);
                                xmlTxtWriter.WriteElementString("EmailAddress", ca.strContactEmailAddress);
                                // Closes ContactInformation; the next call closes ReturnHeader, so
                                // the number of end calls must match the start calls above.
                                xmlTxtWriter.WriteEndElement();
                            xmlTxtWriter.WriteEndElement();  //End of return Header
                    xmlTxtWriter.WriteStartElement("ReturnData");

                    // The document type and code are fixed strings, and the id repeats the
                    // header's documentId.
                    xmlTxtWriter.WriteStartElement("IRS941");
                    xmlTxtWriter.WriteAttributeString("documentType", "IRS941");
                    xmlTxtWriter.WriteAttributeString("documentCode", "IRS941ava");
                    xmlTxtWriter.WriteAttributeString("documentId", ca.strDocumentId);
                    xmlTxtWriter.WriteElementString("NumberOfEmployees", ca.strNumberOfEmployees);

                    // Only the exact string "10" selects this path: NoPayrollElect is written, the
                    // WageDetail block is skipped and the three month counts are forced to "0".
                    if(ca.strNoPayrollElect == "10")
                        xmlTxtWriter.WriteElementString("NoPayrollElect", ca.strNoPayrollElect);

                    xmlTxtWriter.WriteElementString("WHTotalWages", ca.strWHTotalWages);
                    xmlTxtWriter.WriteElementString("TotalIncomeTaxWithheld", ca.strTotalIncomeTaxWithheld);
                    xmlTxtWriter.WriteElementString("WHTaxableWages", ca.strWHTaxableWages);

                    // One Wage element is written per employee in list order, each with SSN, name
                    // group, wage amounts and plan.
                    if (ca.strNoPayrollElect!= "10")
                    { xmlTxtWriter.WriteStartElement("WageDetail");
                    for (int i = 0; i < ca.strEmpList.Count; i++)
                    {
                        xmlTxtWriter.WriteStartElement("Wage");
                        xmlTxtWriter.WriteElementString("SSN", ca.strEmpList[i].strSSN);
                        xmlTxtWriter.WriteStartElement("Name");
                        xmlTxtWriter.WriteElementString("PersonFirstName", ca.strEmpList[i].strFirstName);
                        // As with the contact, the employee's middle name element is written only
                        // when the value is not empty.
                        if (ca.strEmpList[i].strMiddleName.Length!=0)
                        xmlTxtWriter.WriteElementString("PersonMiddleName", ca.strEmpList[i].strMiddleName);
                        xmlTxtWriter.WriteElementString("PersonLastName", ca.strEmpList[i].strLastName);
                        xmlTxtWriter.WriteEndElement();
                        xmlTxtWriter.WriteElementString("TotalWages", ca.strEmpList[i].strTotalWages);
                        xmlTxtWriter.WriteElementString("TaxableWages", ca.strEmpList[i].strTaxableWages);
                        xmlTxtWriter.WriteElementString("TaxWithheld", ca.strEmpList[i].strTaxWithheld);
                        xmlTxtWriter.WriteElementString("WagePlan", ca.strEmpList[i].strWagePlan);
                        xmlTxtWriter.WriteEndElement();
                    }
                    xmlTxtWriter.WriteEndElement();
                    }
                   
                    // Month counts come from the record only when wage details were written;
                    // otherwise they are the literal "0" values below.
                    if (ca.strNoPayrollElect != "10")
                    { xmlTxtWriter.WriteElementString("Month1Employees", ca.strMonth1Employees);
                    xmlTxtWriter.WriteElementString("Month2Employees", ca.strMonth2Employees);
                    xmlTxtWriter.WriteElementString("Month3Employees", ca.strMonth3Employees);}
                    else
                        {
                        xmlTxtWriter.WriteElementString("Month1Employees", "0");
                        xmlTxtWriter.WriteElementString("Month2Employees", "0");
                        xmlTxtWriter.WriteElementString("Month3Employees", "0");
                    }

                    xmlTxtWriter.WriteEndElement();   //End of IRS941
                xmlTxtWriter.WriteEndElement();   //End of return Data
            xmlTxtWriter.WriteEndElement();   //End of return element
            // Closing the writer flushes the file; every start element has already been matched by
            // an end call.
            xmlTxtWriter.Close();
            
            // Returns true whenever it gets this far, and exceptions from the writer go to the
            // caller.
            return true;
        }

        /// <summary>
        /// Read XML file and provide Report Information
        /// </summary>
        public override List<ReportInfo> readXML(string inputFile) //This returns report information based on name of the element
        {
            List<ReportInfo> lstRinfo = new List<ReportInfo>();
            // The resolver is set to null so external references in the input are not fetched
            // while reading.
            XmlTextReader xmlReader = new XmlTextReader(inputFile);
            xmlReader.XmlResolver = null;
            Boolean blright, blGetElement, blFlag;
             bool blreturnData = false;
            blFlag = false;
            blGetElement = false;
            blright = false;
            string strCheck = "", strEIN="",strWEmployee="";
            // Reads node by node and uses flags to remember which element's text comes next, since
            // each text node arrives separately from its element.
            while (xmlReader.Read())
            {
                switch (xmlReader.NodeType)
                {
                    case XmlNodeType.Element: // The node is an element  
                        // Becomes true at the first BusinessName element and stays true, so in
                        // files from createNewXML it is already set before any wage element
                        // appears.
                        if (xmlReader.Name == "BusinessName")
                        {
                            blreturnData = true;
                        }

                        if (xmlReader.Name == "ReturnData")
                        {
                            blright = true;
                        }

                        // The first text after ContactNameGrp belongs to PersonFirstName, because
                        // indentation whitespace is not a text node, so the contact's first name
                        // ends up in strEIN.
                        if (xmlReader.Name == "ContactNameGrp")
                        {
                            strCheck = "PersonalName";
                            blGetElement = true;
                        }

                        // Only an element named exactly TotalWages matches, so WHTotalWages is not
                        // picked up, and only the per-employee wage values are.
                        if (xmlReader.Name == "TotalWages" && blreturnData)
                        {
                            strCheck = "TotslWages";
                            blGetElement = true;
                        }

                        break;
                    case XmlNodeType.Text: //Display the text in each element
                        // blGetElement stays set until the next text node, so the captured value
                        // is the first text after the flagged element, wherever it lies.
                        if (blGetElement)
                        {
                            if (strCheck == "PersonalName")
                            {
                                strEIN = xmlReader.Value;
                            }


                            if (strCheck == "TotslWages")
                            {
                                strWEmployee = xmlReader.Value;
                                blFlag = true;
                            }

                            // A row is added only after a wage value arrives. strEIN is then
                            // cleared, so a file with one contact and two employees gives two
                            // rows: the first carries the contact name and the second an empty
                            // name.
                            if (blFlag)
                            {
                                ReportInfo obj = new ReportInfo();
                                obj.strEIN = strEIN;
                                obj.TotslWages = strWEmployee;
                                lstRinfo.Add(obj);
                                strEIN = "";
                                strWEmployee = "";
                                blFlag = false;
                            }
                            blGetElement = false;
                        }
                        break;  
                }
                // After each node the loop waits for a line of console input before reading
                // further.
                Console.ReadLine();
            }
            // An empty list comes back when no TotalWages element follows a BusinessName in the
            // file.
            return lstRinfo;


        }

        /// <summary>
        /// Add to existing XMl file
        /// </summary>
        public override void addToXML()
        {
            XmlDocument xmlDoc = new XmlDocument();
            xmlDoc.XmlResolver = null;
            try
            {
                // Works on the file named by strFileName, so it relies on composeXML or another
                // caller having set that field first.
                xmlDoc.Load(strFileName);

                XmlNode documentElement = xmlDoc.DocumentElement;
                // All ReturnHeader elements are collected, but the loop below stops after
                // appending to the first one.
                XmlNodeList xmlnode = xmlDoc.GetElementsByTagName("ReturnHeader");

                // The document is saved once unchanged before any node is added, and saved again
                // after the append.
                xmlDoc.Save(strFileName);

                foreach (XmlNode xn in xmlnode)
                {
                    // create user node  
                    XmlElement emp = xmlDoc.CreateElement("Password");
                    // The new element's inner XML is another Password element, so the header gains
                    // a Password element containing a second Password element holding the literal
                    // text.
                    emp.InnerXml = "<Password>PASSWORD_PLACEHOLDER</Password>";
                    // append the node and save the XML document  
                    xn.AppendChild(emp);
                    xmlDoc.Save(strFileName);
                    // Stops after the first header so only one element is added, even if the file
                    // holds several headers.
                    break;
                }
            }
            catch(FileNotFoundException)
            {
                
            }
            catch (Exception e)
            {
                // Any error other than a missing file deletes the file at strFileName before
                // printing the error; a missing file is ignored silently.
                File.Delete(strFileName);
                Console.WriteLine(e);
            }


        }
    }
}
