/*
 * Fills one Form941Data record per company from three sources: that company's saved 941 field file
 * for the chosen year and quarter, the business and address records from DataUtilities, and the
 * Preparer passed in. createXML is the entry point. Before each createEmployerFile call it stores
 * the quarter word, the tax year and the document count in instance fields, and createEmployerFile
 * reads them back, so createEmployerFile only works when reached through createXML. Each box value
 * is read as text, given a default when empty, normalised (amounts to two decimals, checkboxes to
 * "" or "true") and stored as a string. Each record also carries today's date in its IDs and the
 * machine's public IP address, fetched over the network.
 */
using System;
using System.Collections.Generic;
using System.Data.Linq;
using C1.C1Zip;
using System.IO;
using System.Windows.Forms;
using System.Net;

namespace TorsaVan
{
    /// <summary>
    /// Run state lives in instance fields shared by both methods, so each createXML call overwrites
    /// what the previous call left in them.
    /// </summary>
    class Form941Builder
    {
        /// <summary>
        /// Quarter as a word, "First" to "Fourth". createEmployerFile converts it back to a number
        /// and to the Quarter enum, and also passes it to getXML941File.
        /// </summary>
        public string strReturnQuarter;
        /// <summary>
        /// Tax year as given. createEmployerFile converts it with Convert.ToInt16, so it must be a
        /// numeric year string or that call throws.
        /// </summary>
        public string strTaxYear;
        /// <summary>
        /// Document count for the record being built. createXML sets it to 1 before each
        /// createEmployerFile call, which copies it into strDocumentCount.
        /// </summary>
        int documentCount = new int();

        /// <summary>
        /// Returns one record per ID in lstEmpList, in list order, and an empty list gives an empty
        /// result. strTransmitterID is not read here, and pr is passed unchanged to every
        /// createEmployerFile call.
        /// </summary>
        public List<Form941Data> createXML(string strQtr, string strYear, string strTransmitterID, List<String> lstEmpList, Preparer pr)
        {

            // Any value other than "1", "2" or "3", including "4", "" or "Q1", falls through to
            // "Fourth".
            if (strQtr == "1") strReturnQuarter = "First";
            else if (strQtr == "2") strReturnQuarter = "Second";
            else if (strQtr == "3") strReturnQuarter = "Third";
            else strReturnQuarter = "Fourth";

            strTaxYear = strYear;
            documentCount = 0;
            Form941Data data = new Form941Data();
                     
            List<Form941Data> datalist = new List<Form941Data>();

            // Each ID gets exactly one record, so a duplicated ID in lstEmpList produces a
            // duplicated record.
            lstEmpList.ForEach(delegate(string emp)
            {
                documentCount = documentCount + 1;
                // createEmployerFile reads documentCount (now 1) into strDocumentCount, along with
                // the quarter and year fields set above.
                data = createEmployerFile(emp.ToString(), pr);
                datalist.Add(data);
                // The record is already in datalist, but the list holds this same object, so
                // changing strDocumentCount here changes the listed entry too. A record whose flag
                // is exactly "1" ends with "2", and every other record keeps "1".
                if(data.SemiweeklyScheduleDepositor=="1")
                {
                    documentCount = documentCount + 1;
                    data.strDocumentCount = documentCount.ToString();
                }
                // Reset so that the next employer starts from zero before being incremented to 1.
                documentCount = 0;
            });

            return datalist;
        }

        /// <summary>
        /// Builds the record for one company ID, using strReturnQuarter, strTaxYear and
        /// documentCount as set by createXML. A conversion error or a failed network request throws
        /// out of this method. Nothing here or in createXML catches it, so the remaining companies
        /// are not processed.
        /// </summary>
        private Form941Data createEmployerFile(String strCompId, Preparer pr)
        {
            Form941Data returnData = new Form941Data();
            DateUtilities dateutil = new DateUtilities();
            StringUtilities stringutil = new StringUtilities();
            XMLutil xmlutil = new XMLutil();
            DataUtilities datautil = new DataUtilities();
            Calc calc = new Calc();
            
            returnData.strCompanyId = strCompId;

            string strQuarterStartDate = "";
            string strQuarterEndDate = "";
            string strMonth1StartDate = "";
            string strMonth1EndDate = "";
            string strMonth2StartDate = "";
            string strMonth2EndDate = "";

            // The quarter word becomes 1–4 through its array position plus one. For example,
            // "Third" is at index 2, which gives 3.
            dateutil.getQuarterDates(strTaxYear, Convert.ToInt16(Array.IndexOf(new string[] { "First", "Second", "Third", "Fourth" }, strReturnQuarter) + 1), ref strQuarterStartDate, ref strQuarterEndDate, ref strMonth1StartDate,
                ref strMonth1EndDate, ref strMonth2StartDate, ref strMonth2EndDate, true);
            
            BusinessInfo busInfo = new BusinessInfo();
            busInfo = datautil.getBusinessInfo(strCompId);
            
            // At this point the value is "1" when called from createXML, and createXML may later
            // overwrite it with "2".
            returnData.strDocumentCount = documentCount.ToString();
            // FederalId with "-" and ":" removed, so "12-3456789" becomes "123456789".
            // strBusinessEIN gets the same cleaning further down.
            returnData.strContentLocation = busInfo.FederalId;
            returnData.strContentLocation = returnData.strContentLocation.Replace("-","");
            returnData.strContentLocation = returnData.strContentLocation.Replace(":","");
            // IDs use today's date with the full month name and no padding or separators. March 5,
            // 2021 gives "March52021", and the next two lines give "March52021U1" and
            // "March52021SB". Records built on the same day therefore share these IDs, and the
            // month name follows the current culture.
            returnData.ReturnHeader94xstrDocumentId = System.DateTime.Now.ToString("MMMMdyyyy");
            returnData.IRS941strDocumentId = System.DateTime.Now.ToString("MMMMdyyyy") + "U1";
            returnData.IRSScheduleBstrDocumentId = System.DateTime.Now.ToString("MMMMdyyyy") + "SB";
            // The date part is today as "Mdyyyy" (March 5, 2021 gives "352021"). The time comes
            // only from the fixed DateTimeOffset, so it never changes. "T" is the culture's long
            // time pattern, so under en-US the result is "3520216:30:00 AM", with no separator
            // between the two parts.
            returnData.strElectronicPostmark = System.DateTime.Now.ToString("Mdyyyy") + new DateTimeOffset(2008, 05, 01, 6, 30, 0, new TimeSpan(5, 0, 0)).ToString("T");
            
            Quarter quarter = new Quarter();
            // Exactly one of these matches, because createXML always leaves strReturnQuarter as
            // one of the four words.
            if (strReturnQuarter == ("First")) quarter = Quarter.First;
            if (strReturnQuarter == ("Second")) quarter = Quarter.Second;
            if (strReturnQuarter == ("Third")) quarter = Quarter.Third;
            if (strReturnQuarter == ("Fourth")) quarter = Quarter.Fourth;

            DateTime tempDate = dateutil.GetStartOfQuarter(Convert.ToInt16(strTaxYear), quarter);
            DateTime tempDate2 = dateutil.GetEndOfQuarter(Convert.ToInt16(strTaxYear), quarter);

            // Only the quarter end date is stored, written as "yyyy-MM-dd".
            returnData.strTaxPeriodEndDate = tempDate2.ToString("yyyy-MM-dd");

            returnData.strDisasterRelief = "0";
            returnData.strISPNumber = "";
            string strTempString;

            strTempString = "";
            string strCharValue = "";
            string strCommentsPEO = "";

            // Company folder path. strCharValue is later reused as a scratch key in the daily
            // liability loop.
            PublicVariables pubvar = new PublicVariables(strCompId);
            strCharValue = pubvar.GetCompanyPath();
            // The 941 field file is chosen by folder, year and quarter word. The setup file has a
            // fixed name in the same folder.
            string strXMLFile = stringutil.getXML941File(strCharValue, strTaxYear, strReturnQuarter);
            string strCommentXML = strCharValue + "\\EE_PRSetup.xlm";
            // CommentsPEO is read only when the 941 file exists. Otherwise it stays "", and the
            // business-name branch further down is taken.
            if (File.Exists(strXMLFile))
            {
                strCommentsPEO = xmlutil.getPRSetupField(strCommentXML, "CommentsPEO", 2);
            }
            decimal decTemp = new decimal();
            string strField = "";

            // Box1 goes through Int16, so the stored text must be a whole number from -32768 to
            // 32767. "12.5" throws FormatException and "40000" throws OverflowException. The "#"
            // format prints no digits for zero, so "" or "0" ends as "", while "25" stays "25".
            strField = xmlutil.get941Field2020(strXMLFile, "Box1", 1, "","");
            if (strField == "") strField = "0";
            decTemp = (decimal)Convert.ToInt16(strField);
            strField = decTemp.ToString("#");
            returnData._2020Box1 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            // This pattern is used for every amount that follows. Empty becomes "0.00",
            // Convert.ToDecimal parses with the current culture and throws FormatException on
            // non-numeric text, and "0.00" gives two decimals ("1234.5" becomes "1234.50", "7"
            // becomes "7.00"). Clearing strField afterwards is what makes boxes that are not read
            // fall back to "0.00".
            strField = xmlutil.get941Field2020(strXMLFile, "Box2", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box2 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box3", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box3 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box5a", 1, "", "");
            // This pattern is used for checkboxes: "false" becomes "", "On" becomes "true", and
            // any other text, including "", is stored unchanged.
            if (strField == "false") strField = "";
            else if (strField == "On") strField = "true";
            returnData._2020CheckBox4 = strField.ToString();
            strField = "";
            
            strField = xmlutil.get941Field2020(strXMLFile, "Box5a1", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box5a = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box5a1Taxble", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box5a_1 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            // The next four fields are not read from the file. strField was cleared just above, so
            // each one is always "0.00".
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box5a1 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box5a1_1 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box5a2 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box5a2_1 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box5b", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box5b = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box5bTaxble", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box5b_1 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box5c", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box5c = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box5cTaxble", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box5c_1 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box5d", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box5d = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box5dTaxble", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box5d_1 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box5e", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box5e = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box5f", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box5f = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box6", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box6 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box7", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box7 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box8", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box8 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box9", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box9 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box10", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box10 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box11a", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box11a = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box14", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box14 = strField.ToString();
            strField = "";
            decTemp = new decimal();
  
            strField = xmlutil.get941Field2020(strXMLFile, "Box15", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box15 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box15ck1", 1, "", "");
            if (strField == "false") strField = "";
            else if (strField == "On") strField = "true";
            returnData._2020CheckBox15_1 = strField.ToString();
            strField = "";

            strField = xmlutil.get941Field2020(strXMLFile, "Box15ck2", 1, "", "");
            if (strField == "false") strField = "";
            else if (strField == "On") strField = "true";
            returnData._2020CheckBox15_2 = strField.ToString();
            strField = "";

            strField = xmlutil.get941Field2020(strXMLFile, "Box15ck3", 1, "", "");
            if (strField == "false") strField = "";
            else if (strField == "On") strField = "true";
            returnData._2020CheckBox15_3 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box15ck4", 1, "", "");
            if (strField == "false") strField = "";
            else if (strField == "On") strField = "true";
            returnData._2020CheckBox15_4 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "RoutingNum", 1, "", "");
            // An empty routing number in the file is replaced by this fixed digit string rather
            // than left blank. The account number below works the same way.
            if(strField == "") strField = "123456789";
            returnData.routing_number = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "AccountNum", 1, "", "");
            if(strField == "") strField = "1234567890";
            returnData.account_number = strField.ToString();
            strField = "";
            decTemp = new decimal();
                       
            // Box11c is fixed text, and Box11d through Box11g are not read from the file.
            returnData._2020Box11c = "Paid for: Line 5e";

            strField = "";

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box11d = strField.ToString();
            strField = "";
            decTemp = new decimal();

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box11e = strField.ToString();
            strField = "";
            decTemp = new decimal();

            // strField is always "" here, so Box11f is always "6.2". The plain ToString keeps it
            // as "6.2" instead of the two-decimal form used elsewhere.
            if (strField == "" || strField == "00") strField = "6.2";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString();
            returnData._2020Box11f = strField.ToString();
            strField = "";
            decTemp = new decimal();

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box11g = strField.ToString();
            strField = "";
            decTemp = new decimal();


            strField = xmlutil.get941Field2020(strXMLFile, "Box12", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box12 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box13a", 1, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box13a = strField.ToString();
            strField = "";
            decTemp = new decimal();

            // Box13b, 13d, 13h, 13i, 21 and 22 hold fixed labels, while 13c and 13e–13g are always
            // "0.00".
            returnData._2020Box13b = "COVID-19 FICA Sick Leave";
            returnData._2020Box13d = "COVID-19 Health Plan";

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box13c = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = "";
            decTemp = new decimal();

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box13e = strField.ToString();
            strField = "";
            decTemp = new decimal();

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box13f = strField.ToString();
            strField = "";
            decTemp = new decimal();

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box13g = strField.ToString();
            strField = "";
            decTemp = new decimal();

            returnData._2020Box13h = "COVIDM";
            returnData._2020Box13i = "COVIDF";

            // The Box16 fields pass 2 as the third argument to get941Field2020, where the fields
            // above pass 1.
            strField = xmlutil.get941Field2020(strXMLFile, "Box16ck1", 2, "", "");
            if (strField == "false") strField = "";
            else if (strField == "On") strField = "true";
            returnData._2020CheckBox16_1 = strField.ToString();
            strField = "";

            strField = xmlutil.get941Field2020(strXMLFile, "Box16ck2", 2, "", "");
            if (strField == "false") strField = "";
            else if (strField == "On") strField = "true";
            returnData._2020CheckBox16_2 = strField.ToString();
            strField = "";

            strField = xmlutil.get941Field2020(strXMLFile, "Box16-1", 2, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box16_1 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box16-2", 2, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box16_2 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box16-3", 2, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box16_3 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "Box16-4", 2, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box16_4 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            // Unlike the other checkboxes, this one treats "Yes" as checked. "Yes" becomes "1" and
            // also sets SemiweeklyScheduleDepositor to "1", which makes createXML raise the
            // record's document count. "false" clears both. Any other value goes to CheckBox16_3
            // unchanged and leaves SemiweeklyScheduleDepositor as Form941Data initialises it.
            strField = xmlutil.get941Field2020(strXMLFile, "Box16ck3", 2, "", "");
            if (strField == "false") { strField = ""; returnData.SemiweeklyScheduleDepositor = ""; }
            else if (strField == "Yes") { strField = "1"; returnData.SemiweeklyScheduleDepositor = "1"; }
            returnData._2020CheckBox16_3 = strField.ToString();
            strField = "";

            // strField is "" on entry, so CheckBox17, Box17 and CheckBox18 are always "", and
            // Box19 to Box28 amounts are always "0.00".
            if (strField == "false") strField = "";
            else if (strField == "Yes") strField = "1";
            returnData._2020CheckBox17 = strField.ToString();
            strField = "";

            returnData._2020Box17 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            if (strField == "false") strField = "";
            else if (strField == "Yes") strField = "1";
            returnData._2020CheckBox18 = strField.ToString();
            strField = "";

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box19 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box20 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            returnData._2020Box21 = "COVID-19 QSSLFmlySelf";
            returnData._2020Box22 = "COVID-19 QSSLFmly";

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box23 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box24 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box25 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box26 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box27 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData._2020Box28 = strField.ToString();
            strField = "";
            decTemp = new decimal();

            // Reads 93 daily amounts, 31 per month whatever the month's length. They are appended
            // in day order, so list index d-1 holds day d, and a missing day becomes "0.00".
            for (int loopvar = 1; loopvar <= 3; loopvar++)
            {
                for (int loopvar2 = 1; loopvar2 <= 31; loopvar2++)
                {
                    // The key is built from month and day, so month 2, day 15 gives "Box2Day15".
                    // Month and day are also passed as separate arguments.
                    strCharValue = "Box" + loopvar.ToString() + "Day" + loopvar2.ToString();
                    strField = xmlutil.get941Field2020(strXMLFile, strCharValue, 4, loopvar.ToString(), loopvar2.ToString());
                    if (strField == "") strField = "0.00";
                    decTemp = Convert.ToDecimal(strField);
                    strField = decTemp.ToString("0.00");
                    if (loopvar == 1) returnData.lstDailyLiabilityMonth1.Add(strField.ToString());
                    if (loopvar == 2) returnData.lstDailyLiabilityMonth2.Add(strField.ToString());
                    if (loopvar == 3) returnData.lstDailyLiabilityMonth3.Add(strField.ToString());
                    strField = "";
                    decTemp = new decimal();
                }
            }

            // The monthly and quarter totals are taken from the file as stored, not summed from
            // the daily lists. They agree with those lists only if the file's values agree.
            strField = xmlutil.get941Field2020(strXMLFile, "TotalFor1Month", 4, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData.strTotalMonth1Liability = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "TotalFor2Month", 4, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData.strTotalMonth2Liability = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "TotalFor3Month", 4, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData.strTotalMonth3Liability = strField.ToString();
            strField = "";
            decTemp = new decimal();

            strField = xmlutil.get941Field2020(strXMLFile, "TotalQuarter", 4, "", "");
            if (strField == "") strField = "0.00";
            decTemp = Convert.ToDecimal(strField);
            strField = decTemp.ToString("0.00");
            returnData.TotalQuarterLiability = strField.ToString();
            strField = "";
            decTemp = new decimal();

            string strBusName = "";

            // The match is exact and case-sensitive, so "Yes" or "yes" takes the business-name
            // branch. Only "YES" builds the name control from the owner name.
            if(strCommentsPEO =="YES")
            {
                // Spaces, "--", "&", "'" and "-" are removed before Left(4), so "Smith-Jones & Co"
                // becomes "SmithJonesCo". An empty owner name gives an empty name control.
                if (busInfo.OwnerName != "")
                {
                    string strName = busInfo.OwnerName.ToString();
                    strName = strName.Trim();
                    strName = strName.Replace(" ", "");
                    strName = strName.Replace("--", "");
                    strName = strName.Replace("&", "");
                    strName = strName.Replace("'", "");
                    strName = strName.Replace("-", "");
                    SuperString superName = new SuperString(strName);
                    returnData.strBusinessNameControl = superName.Left(4);
                }
                else
                {
                    returnData.strBusinessNameControl = "";
                }
            }
            else
            {
                strBusName = busInfo.BusinessName;
                strBusName = strBusName.Replace(" ", "");
                strBusName = strBusName.Replace("--", "");
                strBusName = strBusName.Replace("&", "");
                strBusName = strBusName.Replace("'", "");
                strBusName = strBusName.Replace("-", " ");
                // This branch removes spaces, "--", "&" and "'" but keeps single hyphens, unlike
                // the owner branch. "A-1 Plumbing" becomes "A-1Plumbing" before Left(4).
                string strName = busInfo.BusinessName.ToString();
                strName = strName.Trim();
                strName = strName.Replace(" ", "");
                strName = strName.Replace("--", "");
                strName = strName.Replace("&", "");
                strName = strName.Replace("'", "");
                SuperString superName = new SuperString(strName);
                returnData.strBusinessNameControl = superName.Left(4);
            }
            
            // Removes "QSST", "&", "'" and "-", then trims only the ends, so inner gaps stay:
            // "Smith & Sons" becomes "Smith  Sons", with two spaces.
            returnData.strBusinessName1 = busInfo.BusinessName;
            returnData.strBusinessName1 = returnData.strBusinessName1.Replace("QSST","");
            //Patch for ampersand
            returnData.strBusinessName1 = returnData.strBusinessName1.Replace("&","");
            returnData.strBusinessName1 = returnData.strBusinessName1.Replace("'", "");
            returnData.strBusinessName1 = returnData.strBusinessName1.Replace("-", "");
            returnData.strBusinessName1 = returnData.strBusinessName1.Replace("--", " ");
            
            returnData.strBusinessName1 = returnData.strBusinessName1.TrimStart();
            returnData.strBusinessName1 = returnData.strBusinessName1.TrimEnd();

            returnData.strBusinessName2 = "";

            AddressInfo addInfo = new AddressInfo();
            // The address is looked up by the business record's address ID together with the
            // company ID.
            addInfo = datautil.getAdrressInfo(busInfo.idAddressInfo, strCompId);
            returnData.strBusinessAddressLine1 = addInfo.address1;
            returnData.strBusinessAddressLine1 = returnData.strBusinessAddressLine1.Replace("'","");
            returnData.strBusinessAddressLine1 = returnData.strBusinessAddressLine1.Replace("&", "");
            returnData.strBusinessAddressLine1 = returnData.strBusinessAddressLine1.Replace(",", "");
            returnData.strBusinessAddressLine1 = returnData.strBusinessAddressLine1.Replace("--", " ");
            returnData.strBusinessAddressLine1 = returnData.strBusinessAddressLine1.TrimStart();
            returnData.strBusinessAddressLine1 = returnData.strBusinessAddressLine1.TrimEnd();

            returnData.strBusinessAddressLine2 = addInfo.address2;
            returnData.strBusinessAddressLine2 = returnData.strBusinessAddressLine2.Replace("'", "");
            returnData.strBusinessAddressLine2 = returnData.strBusinessAddressLine2.TrimStart();
            returnData.strBusinessAddressLine2 = returnData.strBusinessAddressLine2.TrimEnd();
            returnData.strBusinessCity = addInfo.city;
            returnData.strBusinessCity = returnData.strBusinessCity.Replace("'", "");
            returnData.strBusinessCity = returnData.strBusinessCity.TrimStart();
            returnData.strBusinessCity = returnData.strBusinessCity.TrimEnd();
            returnData.strBusinessState = addInfo.state.ToUpper();
            // The zip loses "-" and ".", is blanked if IsValidNumeric rejects what is left, and is
            // cut to five characters if longer. For example, "75001-1234" becomes "750011234" and
            // then "75001".
            returnData.strBusinessZipCode = addInfo.zip;
            returnData.strBusinessZipCode = returnData.strBusinessZipCode.Replace("-", "");
            returnData.strBusinessZipCode = returnData.strBusinessZipCode.Replace(".", "");
            if (stringutil.IsValidNumeric(returnData.strBusinessZipCode) == false) returnData.strBusinessZipCode = "";
            if (returnData.strBusinessZipCode.Length > 5)
            {
                SuperString superZip = new SuperString(returnData.strBusinessZipCode);
                returnData.strBusinessZipCode = superZip.Left(5);
            }
            // The signer email comes from the company's address record, not from pr.
            returnData.strSignerEmailAddress = addInfo.email;
            returnData.strBusinessEIN = busInfo.FederalId;
            returnData.strBusinessEIN = returnData.strBusinessEIN.Replace("-", "");
            returnData.strBusinessEIN = returnData.strBusinessEIN.Replace(":", "");
            returnData.strBusinessZipCode = returnData.strBusinessZipCode.Replace("-", "");
            returnData.strBusinessZipCode = returnData.strBusinessZipCode.Replace(".", "");
            if (stringutil.IsValidNumeric(returnData.strBusinessZipCode) == false) returnData.strBusinessZipCode = "";
            // Every record gets a fixed "2", and no address-change input is read.
            returnData.strBusinessAddressChange = "2";

            //Preparer info
            returnData.strPreparerBusinessName1 = "";
            // Preparer fields are fixed literals, identical for every company, and pr is not used
            // for them.
            returnData.strPreparerBusinessName2 = "";
            returnData.strPreparerAddress1 = "LAKESIDE TAX PARTNERS LLC";
            returnData.strPreparerAddress2 = "";
            returnData.strPreparerCity = "Springfield";
            returnData.strPreparerEIN = "00-0000000";
            returnData.strPreparerState = "TX";
            returnData.strPreparerZipCode = "00000";
            returnData.strSoftwareId = "SOFTWARE_ID";
            returnData.strReturnType = "941";
            returnData.strPreparerName = "Jane Q Preparer";
            returnData.strPreparerSSN = "000-00-0000";
            returnData.strPreparerPhone = "(555) 010-0100";
            returnData.strPreparerEmailAddress = "preparer@lakeside.example";
            returnData.strSelfEmployed = "N";
            //Signer Info
            returnData.strSignerName = pr.signerName;
            // Signer details come from pr. The phone loses "(", ")", "-", "." and spaces, so
            // "(214) 555-0123" becomes "2145550123", while other characters such as "+" or "x"
            // remain.
            returnData.strSignerTitle = pr.signerTitle;
            returnData.strSignerSignature = pr.signerSignature;
            returnData.strSignerPhone = pr.signerPhone;
            returnData.strSignerPhone = returnData.strSignerPhone.Replace("(","");
            returnData.strSignerPhone = returnData.strSignerPhone.Replace(")","");
            returnData.strSignerPhone = returnData.strSignerPhone.Replace("-","");
            returnData.strSignerPhone = returnData.strSignerPhone.Replace(".","");
            returnData.strSignerPhone = returnData.strSignerPhone.Replace(" ","");
            returnData.strSignerEmailAddress = returnData.strSignerEmailAddress.ToString();
            // The signing date is today in "yyyy-MM-dd" format. Third-party authorisation is
            // always "No", even though designee details are copied from pr below.
            returnData.strSignerDateSigned = System.DateTime.Now.ToString("yyyy-MM-dd");
            returnData.strAuthorizeThirdParty = "No";
            returnData.strSignerPhone = returnData.strSignerPhone.Replace("(", "");
            returnData.strSignerPhone = returnData.strSignerPhone.Replace(")", "");
            returnData.strSignerPhone = returnData.strSignerPhone.Replace("-", "");
            returnData.strSignerPhone = returnData.strSignerPhone.Replace(".", "");
            returnData.strSignerPhone = returnData.strSignerPhone.Replace(" ", "");

            returnData.strDesigneeName = pr.designeeName;
            returnData.strDesigneePhone = pr.designeePhone;
            returnData.strDPIN = pr.DPIN;

            returnData._2020IpAddress = "";
            // Makes one blocking HTTP request per company to a public service that returns the
            // caller's public IP as text, trimmed of surrounding whitespace. If the request fails,
            // WebClient throws WebException, and neither this record nor the rest of the createXML
            // batch is built.
            WebClient client = new WebClient();
            string ipAddress = client.DownloadString("http://checkip.amazonaws.com/").Trim();
            if(ipAddress == null || ipAddress == "")
            {
                returnData._2020IpAddress = "0.0.0.0";
            }
            else
            {
                returnData._2020IpAddress = ipAddress;
            }
                        

            return returnData;
        }
        
    
    }


}
