/*
 * Builds one Form941Data record per company id for a quarterly 941 return, filling it from the
 * company's saved 941 XML file, its business and address records, and the supplied PreparerInfo.
 * createXML converts the incoming quarter code to a return quarter, stores it and the tax year in
 * fields, then calls createEmployerFile once per id in list order and collects the results.
 * createEmployerFile reads those two fields and the shared documentCount, so it relies on
 * createXML having set them first. Most amounts go through the same steps: read, default to zero,
 * parse, and format to two decimals. Checkbox values map "1" to "X" and "0" to empty, and each
 * record also triggers a network request for the public IP address.
 */
using System;
using System.Collections.Generic;
using System.Net;
using System.IO;

namespace TorsaVan
{
    class Form941Builder
    {
        /// <summary>
        /// Return quarter "1" to "4" chosen by createXML from the incoming code. createEmployerFile
        /// reads it for the 941 file lookup, the quarter dates and the Quarter enum, and a later
        /// createXML call overwrites it.
        /// </summary>
        public string strReturnQuarter;
        /// <summary>
        /// Tax year text as passed to createXML. It is later parsed with Convert.ToInt16, so it
        /// must be a whole number within the Int16 range or a FormatException or OverflowException
        /// is thrown.
        /// </summary>
        public string strTaxYear;
        /// <summary>
        /// Per-company counter. It is 1 while a company's record is built, becomes 2 for a
        /// semiweekly depositor, and is reset to 0 before the next company.
        /// </summary>
        private int documentCount;
        public Form941Builder()
        {
            
        }

        /// <summary>
        /// Returns one record per entry of lstEmpList, in the same order, and an empty list gives
        /// an empty result. Each entry is a company id passed to createEmployerFile together with
        /// the same PreparerInfo.
        /// </summary>
        public List<Form941Data> createXML (string strQtr, string strYear, string strTransmitterID, List<string> lstEmpList, PreparerInfo pr)
        {

            // The incoming code is shifted: "3" becomes return quarter 1, "4" becomes 2, "1"
            // becomes 3, and anything else, including "2", an empty string or an unexpected value,
            // becomes 4.
            if(strQtr == "3") strReturnQuarter = "1";
            else if (strQtr == "4") strReturnQuarter = "2";
            else if (strQtr == "1") strReturnQuarter = "3";
            else strReturnQuarter = "4";

            strTaxYear = strYear;
            documentCount = 0;

            Form941Data data = new Form941Data();
            List<Form941Data> datalist = new List<Form941Data>();

            // Runs once per company id in list order. The delegate updates the captured
            // documentCount field and datalist as it goes.
            lstEmpList.ForEach(delegate (String emp)
            {
                // documentCount is 1 when createEmployerFile copies it into strDocumentCount, so
                // every record starts with "1".
                documentCount = documentCount+1;
                data = createEmployerFile(emp.ToString(),pr);

                datalist.Add(data);

                // For a semiweekly depositor the counter becomes 2 and replaces the "1" written by
                // createEmployerFile. Other companies keep "1".
                if(data.SemiweeklyScheduleDepositor == "X")
                {
                    documentCount = documentCount + 1;
                    data.strDocumentCount = documentCount.ToString();
                }

                // Resetting here makes the next company start from 1 again instead of carrying
                // this company's count.
                documentCount = 0;
            });

            return datalist;
        }

        /// <summary>
        /// Builds a single record for one company id. It depends on strReturnQuarter, strTaxYear
        /// and documentCount having been set by createXML, and any exception it raises ends the
        /// whole createXML call.
        /// </summary>
        private Form941Data createEmployerFile(string strCompId, PreparerInfo pr)
        {
            
            Form941Data data = new Form941Data();

            DateUtilities du = new DateUtilities();
            StringUtilities su = new StringUtilities();
            XMLutil xml = new XMLutil();
            DataUtilities util = new DataUtilities();
            Calc calc = new Calc();

            data.strCompanyId = strCompId;


            string strQtrBeginMo = "";
            string strQtrBeginDay = "";
            string strQtrEndMo = "";
            string strQtrEndDay = "";
            string strMo2Begin = "";
            string strMo3Begin = "";
            
            // Fills the six month and day strings by ref for the return quarter. Convert.ToInt16
            // succeeds here because createXML only ever sets strReturnQuarter to "1" through "4".
            du.getQuarterDates(strTaxYear, Convert.ToInt16(strReturnQuarter), ref strQtrBeginMo, ref strQtrBeginDay, ref strQtrEndMo, ref strQtrEndDay, ref strMo2Begin, ref strMo3Begin, true);

            BusinessInfo businfo = new BusinessInfo();
            // Replaces the empty BusinessInfo with the company's record. Its FederalId,
            // BusinessName, OwnerName and idAddressInfo are used below, and a null string among
            // them makes the later Replace calls throw NullReferenceException.
            businfo = util.getBusinessInfo(strCompId);

            // Always "1" at this point, because createXML increments the counter just before
            // calling this method.
            data.strDocumentCount = documentCount.ToString();
            // The content location is the federal id with hyphens and spaces removed, so
            // "12-3456789" becomes "123456789".
            data.strContentLocation = businfo.FederalId;
            data.strContentLocation = data.strContentLocation.Replace("-", "");
            data.strContentLocation = data.strContentLocation.Replace(" ", "");
            // Each id is a 20-digit timestamp, down to millionths of a second, plus one suffix
            // digit. DateTime.Now is read separately for each id, and the suffixes 0, 1 and 2 keep
            // the three ids distinct even when the reads land on the same tick.
            data.ReturnHeader94xstrDocumentId = DateTime.Now.ToString("yyyyMMddHHmmssffffff") + "0";
            data.IRS941strDocumentId = DateTime.Now.ToString("yyyyMMddHHmmssffffff") + "1";
            data.IRSScheduleBstrDocumentId = DateTime.Now.ToString("yyyyMMddHHmmssffffff") + "2";
            // Today's date as eight digits followed directly by a fixed time and offset. The
            // DateTimeOffset literal formats as "0630 +05:00", with no separator between the date
            // and that text.
            data.strElectronicPostmark = DateTime.Now.ToString("yyyyMMdd") + new DateTimeOffset(2008, 5, 1, 6, 30, 0, new TimeSpan(5, 0, 0)).ToString("HHmm zzz");
            
            // Starts at the enum's default value. One of the four checks below always replaces it,
            // since strReturnQuarter is always "1" to "4".
            Quarter returnqtr = new Quarter();
            if (strReturnQuarter == "1") returnqtr = Quarter.First;
            if (strReturnQuarter == "2") returnqtr = Quarter.Second;
            if (strReturnQuarter == "3") returnqtr = Quarter.Third;
            if (strReturnQuarter == "4") returnqtr = Quarter.Fourth;

            // Converts the tax year and return quarter into actual dates. The end date becomes the
            // tax period end date.
            DateTime dtQtrBegin = du.GetStartOfQuarter(Convert.ToInt16(strTaxYear), returnqtr);
            DateTime dtQtrEnd = du.GetEndOfQuarter(Convert.ToInt16(strTaxYear), returnqtr);

            // Written as a four-digit year, two-digit month and two-digit day joined by hyphens.
            data.strTaxPeriodEndDate = dtQtrEnd.ToString("yyyy-MM-dd");
            data.strDisasterRelief = "0";
            data.strISPNumber = "ISP_NUMBER";


            string strTsOption;

            strTsOption = "";

            string strCompanyPath = "";
            string s2qoption = "";

            // The company path is the folder under which both the 941 XML file and the payroll
            // setup file are found.
            PublicVariables pub = new PublicVariables(strCompId);
            strCompanyPath = pub.GetCompanyPath();

            // Path of the saved 941 XML for this year and return quarter. Every get941Field2020
            // call below reads from this file.
            string f1 = su.getXML941File(strCompanyPath, strTaxYear, strReturnQuarter);

            decimal num;

            string _val = "";


            // Appended directly to the company path, so that path must end in a separator. As a
            // verbatim literal it keeps both backslashes as written.
            string sitepath = strCompanyPath + @"PR\\PR_Setup.xml";

            // The low-depositor option is read only when the 941 file exists. Otherwise s2qoption
            // stays empty, and the name control comes from the business name rather than the owner
            // name.
            if (File.Exists(f1))
            {
                s2qoption = xml.getPRSetupField(sitepath, "LowDepositorS2Q", 2);
            }
            _val = "";
            num = 0.0m;

            // Box1 is parsed with Convert.ToInt16 instead of ToDecimal, so it must be a whole
            // number from -32768 to 32767. Text like "12.5" or "40000" throws, while "7" comes out
            // as "7.00".
            _val = xml.get941Field2020(f1, "Box1", 1, "", "");
            if (_val == "") _val = "0";
            num = Convert.ToInt16(_val);
            _val = num.ToString("F2");
            data._2020Box1 = _val.ToString();
            _val = "";
            num = 0.0m;

            // Standard amount pattern: read the field, treat empty as "0.0", parse with
            // Convert.ToDecimal in the current culture, and format with two decimals. So "1234.5"
            // becomes "1234.50", empty becomes "0.00", and non-numeric text throws
            // FormatException.
            _val = xml.get941Field2020(f1, "Box2", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box2 = _val.ToString();
            _val = "";
            num = 0.0m;


            _val = xml.get941Field2020(f1, "Box3", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box3 = _val.ToString();
            _val = "";
            num = 0.0m;

            // Checkbox pattern: "0" becomes empty and "1" becomes "X". Any other value, including
            // an empty read, is stored unchanged.
            _val = xml.get941Field2020(f1, "Box7Check", 1, "", "");
            if (_val == "0") _val = "";
            else if (_val == "1") _val = "X";
            data._2020CheckBox4 = _val.ToString();
            _val = "";

            // _2020Box5a takes QuarterlyTaxBeforeAdj, while _2020Box5a_1 takes the file's own
            // Box5a field.
            _val = xml.get941Field2020(f1, "QuarterlyTaxBeforeAdj", 1, "", "");
            if (_val == "") _val = "0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box5a = _val.ToString();            
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "Box5a", 1, "", "");
            if (_val == "") _val = "0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box5a_1 = _val.ToString();
            _val = "";
            num = 0.0m;


            // No field is read before this block, so _val is empty. _2020Box5a1, _2020Box5a1_1,
            // _2020Box5a2 and _2020Box5a2_1 each come out as "0.00".
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box5a1 = _val.ToString();
            _val = "";
            num = 0.0m;

            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box5a1_1 = _val.ToString();
            _val = "";
            num = 0.0m;

            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box5a2 = _val.ToString();
            _val = "";
            num = 0.0m;

            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box5a2_1 = _val.ToString();

            _val = "";
            num = 0.0m;
            // The file's Box5c fills _2020Box5b here and is read again below for _2020Box5c. Box6a
            // fills _2020Box5b_1.
            _val = xml.get941Field2020(f1, "Box5c", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box5b = _val.ToString();

            _val = "";
            num = 0.0m;
            _val = xml.get941Field2020(f1, "Box6a", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box5b_1 = _val.ToString();

            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "Box5c", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box5c = _val.ToString();

            _val = "";
            num = 0.0m;

            // Box9a fills _2020Box5c_1, and the next two reads fill _2020Box5d and _2020Box5d_1.
            _val = xml.get941Field2020(f1, "Box9a", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box5c_1 = _val.ToString();
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "CreditM849", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box5d = _val.ToString();
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "CreditM849_1", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box5d_1 = _val.ToString();
            _val = "";
            num = 0.0m;

            // Below this point the file's field names run ahead of the record's. Box5c9c fills
            // _2020Box5e, Box10 fills _2020Box5f, Box11 fills _2020Box6, and so on up to Box16
            // filling _2020Box11a.
            _val = xml.get941Field2020(f1, "Box5c9c", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box5e = _val.ToString();            
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "Box10", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box5f = _val.ToString();            
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "Box11", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box6 = _val.ToString();            
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "Box12", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box7 = _val.ToString();            
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "Box13", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box8 = _val.ToString();            
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "Box14", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box9 = _val.ToString();            
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "Box15", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box10 = _val.ToString();            
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "Box16", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box11a = _val.ToString();            
            _val = "";
            num = 0.0m;

            // Balance due goes to _2020Box14 and overpayment to _2020Box15. The four checkboxes
            // that follow come from RefundApplied and Box15Check2 through Box15Check4.
            _val = xml.get941Field2020(f1, "BalanceDueRefund", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box14 = _val.ToString();
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "Overpayment", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box15 = _val.ToString();
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "RefundApplied", 1, "", "");
            if (_val == "0") _val = "";
            else if (_val == "1") _val = "X";
            data._2020CheckBox15_1 = _val.ToString();
            _val = "";

            _val = xml.get941Field2020(f1, "Box15Check2", 1, "", "");
            if (_val == "0") _val = "";
            else if (_val == "1") _val = "X";
            data._2020CheckBox15_2 = _val.ToString();
            _val = "";

            _val = xml.get941Field2020(f1, "Box15Check3", 1, "", "");
            if (_val == "0") _val = "";
            else if (_val == "1") _val = "X";
            data._2020CheckBox15_3 = _val.ToString();
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "Box15Check4", 1, "", "");
            if (_val == "0") _val = "";
            else if (_val == "1") _val = "X";
            data._2020CheckBox15_4 = _val.ToString();
            _val = "";
            num = 0.0m;

            // Routing and account numbers are kept as text, so leading zeros survive. Empty values
            // become nine zeros and "0" respectively.
            _val = xml.get941Field2020(f1, "Routing", 1, "", "");
            if (_val == "") _val = "000000000";
            data.routing_number = _val.ToString();
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "Acct", 1, "", "");
            if (_val == "") _val = "0";
            data.account_number = _val.ToString();
            _val = "";
            num = 0.0m;

            // A literal "0.0" has one decimal place, unlike the "0.00" produced by formatting.
            // _2020Box11d, _2020Box11e and _2020Box11g come from an empty _val and end up as
            // "0.00".
            data._2020Box11c = "0.0";
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box11d = _val.ToString();
            _val = "";
            num = 0.0m;

            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box11e = _val.ToString();
            _val = "";
            num = 0.0m;

            // Trace: empty becomes "000000000", Convert.ToInt16 gives 0, and ToString with no
            // format gives "0". So _2020Box11f is "0", not "0.00".
            if (_val == "" || _val == "0") _val = "000000000";
            num = Convert.ToInt16(_val);
            _val = num.ToString();
            data._2020Box11f = _val.ToString();
            _val = "";
            num = 0.0m;

            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box11g = _val.ToString();
            _val = "";
            num = 0.0m;

            // PriorOverpaymentAmount fills _2020Box12, and the file's Box17 fills _2020Box13a.
            _val = xml.get941Field2020(f1, "PriorOverpaymentAmount", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box12 = _val.ToString();            
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "Box17", 1, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box13a = _val.ToString();            
            _val = "";
            num = 0.0m;

            data._2020Box13b = "0.0";
            data._2020Box13d = "0.0";

            // _2020Box13c, _2020Box13e, _2020Box13f and _2020Box13g are formatted from an empty
            // _val, so each is "0.00". _2020Box13b, _2020Box13d, _2020Box13h and _2020Box13i hold
            // the literal "0.0".
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box13c = _val.ToString();            
            _val = "";
            num = 0.0m;

            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box13e = _val.ToString();            
            _val = "";
            num = 0.0m;

            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box13f = _val.ToString();            
            _val = "";
            num = 0.0m;

            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box13g = _val.ToString();            
            _val = "";
            num = 0.0m;

            data._2020Box13h = "0.0";
            data._2020Box13i = "0.0";

            // The deposit-schedule fields pass 2 as the third argument of get941Field2020, where
            // the earlier fields pass 1.
            _val = xml.get941Field2020(f1, "Semiweekly", 2, "", "");
            if (_val == "0") _val = "";
            else if (_val == "1") _val = "X";
            data._2020CheckBox16_1 = _val.ToString();            
            _val = "";

            _val = xml.get941Field2020(f1, "Monthly", 2, "", "");
            if (_val == "0") _val = "";
            else if (_val == "1") _val = "X";
            data._2020CheckBox16_2 = _val.ToString();            
            _val = "";

            // M941SS_Jan, M941SS_Feb, M941SS_March and M941SS_Total fill _2020Box16_1 through
            // _2020Box16_4, in that order.
            _val = xml.get941Field2020(f1, "M941SS_Jan", 2, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box16_1 = _val.ToString();
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "M941SS_Feb", 2, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box16_2 = _val.ToString();            
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "M941SS_March", 2, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box16_3 = _val.ToString();            
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "M941SS_Total", 2, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box16_4 = _val.ToString();            
            _val = "";
            num = 0.0m;

            // Also sets SemiweeklyScheduleDepositor, which createXML checks to raise the document
            // count. For a value other than "0" or "1" that flag is not assigned here, and the
            // checkbox receives the raw text.
            _val = xml.get941Field2020(f1, "SemiWeeklyScheduleDepositor", 2, "", "");
            if (_val == "0")
            {
                _val = "";
                data.SemiweeklyScheduleDepositor = "";
            }
            else if (_val == "1")
            {
                _val = "X";
                data.SemiweeklyScheduleDepositor = "X";
            }
            data._2020CheckBox16_3 = _val.ToString();            
            _val = "";

            // _val is empty here, so neither branch runs and _2020CheckBox17 is empty. The same
            // holds for _2020Box17 and _2020CheckBox18.
            if (_val == "0")
            {
                _val = "";
            }
            else if (_val == "1") _val = "X";
            data._2020CheckBox17 = _val.ToString();            
            _val = "";

            data._2020Box17 = _val.ToString();            
            _val = "";
            num = 0.0m;

            if (_val == "0")
            {
                _val = "";
            }
            else if (_val == "1") _val = "X";
            data._2020CheckBox18 = _val.ToString();            
            _val = "";

            // Starting from an empty _val, _2020Box19, _2020Box20 and _2020Box23 through
            // _2020Box28 each become "0.00", while _2020Box21 and _2020Box22 hold "0.0".
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box19 = _val.ToString();           
            _val = "";
            num = 0.0m;

            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box20 = _val.ToString();            
            _val = "";
            num = 0.0m;

            data._2020Box21 = "0.0";           

            data._2020Box22 = "0.0";            

            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box23 = _val.ToString();            
            _val = "";
            num = 0.0m;


            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box24 = _val.ToString();            
            _val = "";
            num = 0.0m;

            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box25 = _val.ToString();
            _val = "";
            num = 0.0m;

            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box26 = _val.ToString();
             _val = "";
            num = 0.0m;

          
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box27 = _val.ToString();
            _val = "";
            num = 0.0m;

            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data._2020Box28 = _val.ToString();
            _val = "";
            num = 0.0m;

            
            string strtag = "";
            // Makes 3 × 31 = 93 reads with 4 as the third argument and the month and day as text.
            // Each month's list gets 31 entries even for shorter months, and a missing day adds
            // "0.00". The three lists must already exist on the new record, or Add throws.
            for (int m = 1; m <= 3; m++)
            {
                for (int d = 1; d <= 31; d++)
                {
                    strtag = "Liab_Month" + m.ToString() + "_Day" + d.ToString();
                    _val = xml.get941Field2020(f1, "Box22", 4, m.ToString(), d.ToString());
                    if (_val == "") _val = "0.0";
                    num = Convert.ToDecimal(_val);
                    _val = num.ToString("F2");
                    if (m == 1) data.lstDailyLiabilityMonth1.Add(_val.ToString());
                    if (m == 2) data.lstDailyLiabilityMonth2.Add(_val.ToString());
                    if (m == 3) data.lstDailyLiabilityMonth3.Add(_val.ToString());

                    _val = "";
                    num = 0.0m;
                }
            }

            // The month and quarter totals are read as stored in the file, not summed from the
            // daily values above.
            _val = xml.get941Field2020(f1, "Month1Total", 4, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data.strTotalMonth1Liability = _val.ToString();
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "Month2Total", 4, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data.strTotalMonth2Liability = _val.ToString();          
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "Month3Total", 4, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data.strTotalMonth3Liability = _val.ToString();
            _val = "";
            num = 0.0m;

            _val = xml.get941Field2020(f1, "TotalDaysM", 4, "", "");
            if (_val == "") _val = "0.0";
            num = Convert.ToDecimal(_val);
            _val = num.ToString("F2");
            data.TotalQuarterLiability = _val.ToString();       
            _val = "";
            num = 0.0m;
            
            string strCompanyName = "";
            

            // "X" in the LowDepositorS2Q setting switches the four-character name control from the
            // business name to the owner name.
            if (s2qoption == "X")
            {
                if (businfo.OwnerName != "")
                {
                    // Trace: "O'Neil, Pat" is trimmed and stripped of commas, hyphens, periods,
                    // apostrophes and spaces to give "ONeilPat", which is then passed to Left(4).
                    string tmp = businfo.OwnerName;
                    tmp = tmp.Trim();
                    tmp = tmp.Replace(",", "");
                    tmp = tmp.Replace("-", "");
                    tmp = tmp.Replace(".", "");
                    tmp = tmp.Replace("'", "");
                    tmp = tmp.Replace(" ", "");
                    SuperString ss = new SuperString(tmp);
                    data.strBusinessNameControl = ss.Left(4);
                }
                else
                {
                    // With no owner name, the name control is left empty rather than falling back
                    // to the business name.
                    data.strBusinessNameControl = "";
                }
                
            }
            else
            {
                strCompanyName = businfo.BusinessName;
                strCompanyName = strCompanyName.Replace(",", "");
                strCompanyName = strCompanyName.Replace("-", "");
                strCompanyName = strCompanyName.Replace(".", "");
                strCompanyName = strCompanyName.Replace("'", "");
                strCompanyName = strCompanyName.Replace("&", "AMP");

                // This cleanup removes spaces, periods, hyphens and apostrophes but keeps commas
                // and "&". For example, "A.B. & Co, LLC" becomes "AB&Co,LLC" before Left(4).
                string tmp = businfo.BusinessName;
                tmp = tmp.Trim();
                tmp = tmp.Replace(" ", "");
                tmp = tmp.Replace(".", "");
                tmp = tmp.Replace("-", "");
                tmp = tmp.Replace("'", "");

                SuperString ss = new SuperString(tmp);
                data.strBusinessNameControl = ss.Left(4);


            }
            

            // The first name line drops commas, hyphens, periods and apostrophes, spells "&" as
            // "AMP" and trims the ends. For example, "Smith & Sons, Inc." becomes "Smith AMP Sons
            // Inc".
            data.strBusinessName1 = businfo.BusinessName;
            data.strBusinessName1 = data.strBusinessName1.Replace(",", "");
            data.strBusinessName1 = data.strBusinessName1.Replace("-", "");
            data.strBusinessName1 = data.strBusinessName1.Replace(".", "");
            data.strBusinessName1 = data.strBusinessName1.Replace("'", "");
            data.strBusinessName1 = data.strBusinessName1.Replace("&", "AMP");
            data.strBusinessName1 = data.strBusinessName1.TrimStart();
            data.strBusinessName1 = data.strBusinessName1.TrimEnd();

            data.strBusinessName2 = "";

            AddressInfo addinfo = new AddressInfo();
            // Loads the address stored under the business record's address id for this company.
            // Its fields must be non-null strings for the cleanups below.
            addinfo = util.getAdrressInfo(businfo.idAddressInfo, strCompId);

            data.strBusinessAddressLine1 = addinfo.address1;
            data.strBusinessAddressLine1 = data.strBusinessAddressLine1.Replace(",", "");
            data.strBusinessAddressLine1 = data.strBusinessAddressLine1.Replace("-", "");
            data.strBusinessAddressLine1 = data.strBusinessAddressLine1.Replace(".", "");
            data.strBusinessAddressLine1 = data.strBusinessAddressLine1.Replace("&", "AMP");
            data.strBusinessAddressLine1 = data.strBusinessAddressLine1.TrimStart();
            data.strBusinessAddressLine1 = data.strBusinessAddressLine1.TrimEnd();

            data.strBusinessAddressLine2 = addinfo.address2;
            data.strBusinessAddressLine2 = data.strBusinessAddressLine2.Replace(".", "");
            data.strBusinessAddressLine2 = data.strBusinessAddressLine2.TrimStart();
            data.strBusinessAddressLine2 = data.strBusinessAddressLine2.TrimEnd();

            data.strBusinessCity = addinfo.city;
            data.strBusinessCity = data.strBusinessCity.Replace(",", "");
            data.strBusinessCity = data.strBusinessCity.TrimStart();
            data.strBusinessCity = data.strBusinessCity.TrimEnd();

            data.strBusinessState = addinfo.state.ToUpper();
            data.strBusinessZipCode = addinfo.zip;

            // The ZIP code loses hyphens and spaces, so "12345-6789" becomes "123456789". If
            // IsValidNumeric rejects it, it becomes empty; anything over five characters is cut
            // with Left(5).
            data.strBusinessZipCode = data.strBusinessZipCode.Replace("-", "");
            data.strBusinessZipCode = data.strBusinessZipCode.Replace(" ", "");

            if (!su.IsValidNumeric(data.strBusinessZipCode)) data.strBusinessZipCode = "";

            if(data.strBusinessZipCode.Length > 5)
            {
                SuperString fzip = new SuperString(data.strBusinessZipCode);
                data.strBusinessZipCode = fzip.Left(5);
            }

            // The signer's email comes from the company's address record, not from PreparerInfo.
            data.strSignerEmailAddress = addinfo.email;

            // Same hyphen and space removal as the content location, so the EIN matches that
            // value.
            data.strBusinessEIN = businfo.FederalId;
            data.strBusinessEIN = data.strBusinessEIN.Replace("-", "");
            data.strBusinessEIN = data.strBusinessEIN.Replace(" ", "");

            data.strBusinessZipCode = data.strBusinessZipCode.Replace("-", "");
            data.strBusinessZipCode = data.strBusinessZipCode.Replace(" ", "");

            if (!su.IsValidNumeric(data.strBusinessZipCode)) data.strBusinessZipCode = "";

            data.strBusinessAddressChange = "0";

            // The preparer block uses fixed literals that are identical for every company and
            // ignore the PreparerInfo argument.
            data.strPreparerBusinessName1 = "Sample Filing Services Inc";
            data.strPreparerBusinessName2 = "";
            data.strPreparerAddress1 = "100 Main Street, Suite 200";
            data.strPreparerAddress2 = "";
            data.strPreparerCity = "Springfield";
             data.strPreparerEIN = "123456789";
             data.strPreparerState = "NY";
             data.strPreparerZipCode = "12345";
             data.strSoftwareId = "SOFTWARE_ID";
             data.strReturnType = "FORM_941";
             data.strPreparerName = "Sample Filing Services Inc";
             data.strPreparerSSN = "123456789";
             data.strPreparerPhone = "15555550100";
             data.strPreparerEmailAddress = "support@filing-services.example";
             data.strSelfEmployed = "1";

            // Signer details come from PreparerInfo, so pr and its signerPhone must not be null.
            // The phone loses parentheses, hyphens, periods and spaces, so "(555) 123-4567"
            // becomes "5551234567".
            data.strSignerName = pr.signerName;
            data.strSignerTitle = pr.signerTitle;
            data.strSignerSignature = pr.signerSignature;
            data.strSignerPhone = pr.signerPhone;

            data.strSignerPhone = data.strSignerPhone.Replace("(", "");
            data.strSignerPhone = data.strSignerPhone.Replace(")", "");
            data.strSignerPhone = data.strSignerPhone.Replace("-", "");
            data.strSignerPhone = data.strSignerPhone.Replace(".", "");
            data.strSignerPhone = data.strSignerPhone.Replace(" ", "");

            data.strSignerEmailAddress = data.strSignerEmailAddress.ToString();

            // The signing date is the local date at the moment this record is built.
            data.strSignerDateSigned = DateTime.Now.ToString("yyyy-MM-dd");

            data.strAuthorizeThirdParty = "IRS_OTHER";

            data.strSignerPhone = data.strSignerPhone.Replace("(", "");
            data.strSignerPhone = data.strSignerPhone.Replace(")", "");
            data.strSignerPhone = data.strSignerPhone.Replace("-", "");
            data.strSignerPhone = data.strSignerPhone.Replace(".", "");
            data.strSignerPhone = data.strSignerPhone.Replace(" ", "");


            // Designee name, phone and DPIN are copied from PreparerInfo without any cleanup.
            data.strDesigneeName = pr.designeeName;
            data.strDesigneePhone = pr.designeePhone;
            data.strDPIN = pr.DPIN;

            data._2020IpAddress = "";

            WebClient c = new WebClient();
            string s = c.DownloadString("https://icanhazip.com").Trim();

            if (s == null || s == "")
            {
                data._2020IpAddress = "5.6.7.8";
            } else
            {
                data._2020IpAddress = s;
            }


           
            return data;
        }



    }
}
