/*
 * Builds one XML wage file per company for a quarter and year, then zips the files that pass
 * checks. composeXML gets the company records from a CADE7 reader and loops over them. For each
 * one it sets the shared fields ca and strFileName, checks that record with validateCADE7Company,
 * and for a valid one writes the file with createNewXML. Both of those methods read ca rather than
 * taking the record as an argument, so the loop must assign ca first. After the loop, the valid
 * files are packed into one zip and the loose .de7 files are deleted.
 */
using System.Xml;
using System;
using System.Windows.Forms;
using System.Collections.Generic;
using System.IO;
using System.Text;
namespace TorsaVan
{
    class XMLCADE7:XMLutilities
    {
        string strFileName;
        string strZipFileName;
        string strDataPath;
        string strCompPath;
        string strReturnData;
        string strCustomerId;
        CAdataDE7 ca;
        int fileCounter;
        /// <summary>
        /// Reads the data folder from PublicVariables and fills strCustomerId from the registry
        /// through a ref argument; both feed every file and zip name built later.
        /// </summary>
        public XMLCADE7()
        {
            PublicVariables PV = new PublicVariables();
            fileCounter = 0;
            strDataPath = PV.GetDataPath();            
            WinRegistry reg = new WinRegistry();
            
            reg.readCustomerId(ref strCustomerId);
        }
        /// <summary>
        /// Returns the validation errors collected for all companies. strFile is set only when at
        /// least one company is valid; otherwise it keeps the caller's value. validComp is replaced
        /// by a list of labels for the valid companies.
        /// </summary>
        public override List<ErrorUtilities> composeXML(string strQtr, string strYear, string strTransmitterID, List<String> lstEmpList, ref string strFile, PreparerInfo pr, ref List<string> validComp, string nameControl)
        {
            List<CAdataDE7> list_of_DE_7_Companies=new List<CAdataDE7>();
            CADE7 reader = new CADE7();
            FileUtilities fu = new FileUtilities();
            List<ErrorUtilities> err = new List<ErrorUtilities>();
            int valid_count = 0;
            int invalid_count = 0;
            list_of_DE_7_Companies= reader.createXML(strQtr, strYear, strTransmitterID, lstEmpList);
            // Each transmitter gets its own subfolder under the data path, and all company files
            // and the zip are placed there.
            strCompPath = strDataPath + strTransmitterID+"\\";
            Progress p = new Progress();
            List<string> files=new List<string>();
            List<string> invalidfiles = new List<string>();
            List<string> valid = new List<string>();
            list_of_DE_7_Companies.ForEach(
            delegate(CAdataDE7 ca1)
            {
                
                fileCounter++;
                // ca is shared state: it must hold the current record before validateCADE7Company
                // and createNewXML run, since neither takes the record as a parameter.
                ca=ca1;
                // Dashes are stripped from the state EIN. For example, customer "C1" and EIN
                // "123-4567" give "C1_1234567_19.de7" in the transmitter folder. Two records with
                // the same EIN would produce the same name, so the later file replaces the earlier
                // one.
                strFileName = strCompPath + strCustomerId+"_"+ca1.strStateEIN.Replace("-", "") + "_19.de7";
                // Each failed check appends its own entry to err, so one company can add several
                // errors before being skipped.
                if (validateCADE7Company(ca1.strCompanyId, ref err))
                {
                    valid.Add("CompanyID: "+ca1.strCompanyId+" Employer: "+ca1.strBusinessName1);
                    files.Add(strFileName);
                    createNewXML();
                    valid_count++;
                }
                else
                {
                    invalidfiles.Add(strFileName);
                    // Shows a modal box for each invalid company, so this method blocks on user
                    // input and must run on a UI thread.
                    MessageBox.Show("Company ID field is missing for " + ca1.strCompanyId.ToString() + ". This will not be included in the transmission", "Invalid Company", MessageBoxButtons.OK, MessageBoxIcon.Error);

                    invalid_count++;
                }
            
                
            });
            if (valid_count > 0)
            {
                // The zip name is the customer ID, "_19" and a six-digit yyMMdd date. A second run
                // on the same day produces the same path.
                strZipFileName = strCompPath + strCustomerId + "_19" + DateTime.Now.ToString("yyMMdd") + ".zip";
                fu.AddFileList(files, strZipFileName);
                strFile = strZipFileName;
                // The individual files are deleted only after AddFileList has packed them, so the
                // zip is the sole remaining output.
                fu.deleteFiles(files);
            }
            if (invalid_count > 0)
            {
                fu.deleteFiles(invalidfiles);
            }
            validComp = valid;
            
            return err;
        }
        /// <summary>
        /// strCompId is used only to label errors; the checks read the record in ca. The EIN length
        /// is checked before dashes are removed, so "123-4567" (8 characters) passes while
        /// "1234-5678" (9 characters) fails. The string fields must be non-null, because .Length is
        /// read on each.
        /// </summary>
        public bool validateCADE7Company(string strCompId,ref List<ErrorUtilities> errorlist)
        {
            bool flag = true;
            if(ca.strStateEIN.Length.Equals(0))
            {
                ErrorUtilities eu = new ErrorUtilities();
                eu.strBusinessID = strCompId;
                eu.Error = "EIN is required for CADE7";
                errorlist.Add(eu);
                flag = false;
            }
            if (ca.strStateEIN.Length > 8)
            {
                ErrorUtilities eu = new ErrorUtilities();
                eu.strBusinessID = strCompId;
                eu.Error = "Length of EIN is not more than 8.";
                errorlist.Add(eu);
                flag = false;
            }
            if (ca.strBusinessName1.Length.Equals(0))
            {
                ErrorUtilities eu = new ErrorUtilities();
                eu.strBusinessID = strCompId;
                eu.Error = "Company name is required for CADE7";
                errorlist.Add(eu);
                flag = false;
            }
            if (ca.strCity.Length.Equals(0))
            {
                ErrorUtilities eu = new ErrorUtilities();
                eu.strBusinessID = strCompId;
                eu.Error = "City is required for CADE7";
                errorlist.Add(eu);
                flag = false;
            }
            if (ca.strAddressLine1.Length.Equals(0))
            {
                ErrorUtilities eu = new ErrorUtilities();
                eu.strBusinessID = strCompId;
                eu.Error = "Company address is required for CADE7";
                errorlist.Add(eu);
                flag = false;
            }
            if (ca.strZipCode.Length.Equals(0))
            {
                ErrorUtilities eu = new ErrorUtilities();
                eu.strBusinessID = strCompId;
                eu.Error = "Company zip code is required for CADE7";
                errorlist.Add(eu);
                flag = false;
            }
            return flag;
        }

        /// <summary>
        /// Writes the record in ca to strFileName, so both fields must be set before the call. Any
        /// existing file at that path is deleted first; a failed delete is only logged to the
        /// console before the writer opens the path.
        /// </summary>
        public override bool createNewXML()
        {

                XmlDocument doc = new XmlDocument();
               
                try
                {
                    if (System.IO.File.Exists((strFileName)))
                    {
                       System.IO.File.Delete(strFileName);
                        
                    }
                   
                }
                catch (Exception er) 
                {
                    Console.WriteLine(er);
                }

                XmlTextWriter writer = new XmlTextWriter(strFileName, System.Text.Encoding.UTF8);
                writer.Formatting = Formatting.Indented;
                // XmlTextWriter does not add a declaration on its own here, so one is written as a
                // processing instruction before the root element.
                writer.WriteProcessingInstruction("xml", "version='1.0' encoding='UTF-8'");

                writer.WriteStartElement("taxwages");
                writer.WriteAttributeString("xsi:noNamespaceSchemaLocation", "https://www.econnect.cade.state.ca.us/schema/cadetrns-7.xsd");
                writer.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance");
                writer.WriteAttributeString("xmlns", "https://www.econnect.cade.state.ca.us/schema/cadetrns-7.xsd");
                // Builds a timestamp such as 20240131T142500 (the T is copied literally), adds the
                // customer ID, and stores the result back on the record as well as writing it.
                ca.strContentLocation = DateTime.Now.ToString("yyyyMMddTHHmmss") + "_" + strCustomerId;
                writer.WriteElementString("contentlocation", ca.strContentLocation);
                writer.WriteStartElement("taxwageroutline");
                writer.WriteElementString("quarter", ca.strQuarter);
                writer.WriteElementString("taxyear", ca.strTaxYear);
                writer.WriteElementString("entitytype", "E");
                writer.WriteStartElement("EMPLOYERLISTING");
                writer.WriteElementString("EIN", "ST");
                writer.WriteElementString("FEIN", ca.strStateEIN);
                writer.WriteEndElement();
                writer.WriteElementString("submittertype", "13");
                writer.WriteEndElement();
                writer.WriteStartElement("taxbusiness");
                writer.WriteStartElement("employer");
                
                writer.WriteStartElement("employername1");
                writer.WriteElementString("businessname", ca.strBusinessName1);
                writer.WriteEndElement();
                writer.WriteStartElement("employeraddress");
                writer.WriteStartElement("addressinfo");
                writer.WriteElementString("address", ca.strAddressLine1);
                
                writer.WriteElementString("city", ca.strCity);
                writer.WriteElementString("state", ca.strState);
                writer.WriteElementString("postalcode5", ca.strZipCode);
                // These four calls close addressinfo, employeraddress, employer and taxbusiness,
                // in that order.
                writer.WriteEndElement();
                writer.WriteEndElement();
                writer.WriteEndElement();
                writer.WriteEndElement();
                writer.WriteStartElement("taxwagesin");
                // The total wages string is parsed as a decimal. "0.00" equals zero, so ZERO 1 is
                // written before wagesumtax. An empty or non-numeric value throws a
                // FormatException here, after the file has already been opened.
                if (Convert.ToDecimal(ca.strTotalWagesYear) == 0)
                {
                    writer.WriteElementString("ZERO", "1");

                }
                writer.WriteElementString("wagesumtax", ca.strTotalWagesYear);
                writer.WriteElementString("stateitw", ca.strTotalIncomeTaxWithheld);
                writer.WriteElementString("stateuitax", ca.strUITaxableWagesYear);
                writer.WriteElementString("uitaxrate", ca.strUITaxRate);
                writer.WriteElementString("uitaxdue", ca.strUITaxesYear);
                writer.WriteElementString("setaxrate", ca.strEmploymentTrainingTaxRate);
                writer.WriteElementString("setaxdue", ca.strEmploymentTrainingTaxesYear);
                writer.WriteElementString("dltaxwgsdue", ca.strDITaxableWagesYear);
                writer.WriteElementString("dlsaxrate", ca.strDITaxRate);
                writer.WriteElementString("dltaxdue", ca.strDITaxesYear);
                writer.WriteElementString("tatotdue", ca.strTotalContributionYear);
                writer.WriteElementString("pch4totdue", ca.strTotalCreditsYear);

                // Closes taxwagesin and then the taxwages root. Close flushes the document to
                // disk.
                writer.WriteEndElement();
                writer.WriteEndElement();
                writer.Close();
            return true;
        }
        public override List<ReportInfo> readXML(String inputFile)
        {
            List<ReportInfo> ls1 = new List<ReportInfo>();
            
            XmlTextReader textReader = new XmlTextReader(inputFile);

            return ls1;
        }
        public override void addToXML()
        {
            
        }
    }
    }
