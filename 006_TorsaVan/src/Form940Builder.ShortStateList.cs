/*
 * Builds one Form940Data record per company id for a yearly Form 940 e-file return. It draws on
 * database lookups, the company's per-year 940 XML file and the Preparer passed in. createXML
 * stores the tax year and quarter label in fields, then calls createEmployerFile for each id.
 * createEmployerFile reads strTaxYear and documentCount, so it relies on createXML setting them
 * first. Each record starts with a document count of one, raised to two when its credit-reduction,
 * multi-state or no-payment flags call for a second document. Schedule A rows come from walking
 * states940 in its fixed order.
 */
using System;
using System.IO;
using System.Collections.Generic;
using System.Data.SqlClient;


namespace TorsaVan
{
    /// <summary>
    /// Holds the tax year, quarter label and per-company document count in fields shared by
    /// createXML and createEmployerFile, so two createXML calls on one instance must not run at the
    /// same time.
    /// </summary>
    class Form940Builder
    {
        /// <summary>
        /// Set by createXML and read by createEmployerFile to pick the year's 940 file and to build
        /// the fourth-quarter end date, so it must parse as a short integer.
        /// </summary>
        public string strTaxYear;

        /// <summary>
        /// "1", "2" and "3" give "1st", "2nd" and "3rd"; any other value, including null, gives
        /// "4th".
        /// </summary>
        public string strReturnQuarter;
        /// <summary>
        /// Per-company counter: createXML raises it to 1 before calling createEmployerFile, which
        /// copies it into strDocumentCount; createXML may raise it to 2, then resets it to 0 for
        /// the next company.
        /// </summary>
        int documentCount;

        /// <summary>
        /// Fixed list of 52 two-letter codes (the states, DC and PR) that drives the Schedule A
        /// lookup; its order sets the order of each record's credit reduction lists.
        /// </summary>
        List<string> states940;
        /// <summary>
        /// Fills states940 only here and nothing else changes it, so one builder can serve many
        /// createXML calls.
        /// </summary>
        public Form940Builder()
        {

            states940 = new List<string>();
            states940.Add("AL"); states940.Add("AK"); states940.Add("AZ");
            states940.Add("AR"); states940.Add("CA"); states940.Add("CO");
            states940.Add("CT"); states940.Add("DE"); states940.Add("FL");
            states940.Add("GA"); states940.Add("HI"); states940.Add("ID");
            states940.Add("IL"); states940.Add("IN"); states940.Add("IA");
            states940.Add("KS"); states940.Add("KY"); states940.Add("LA");
            states940.Add("ME"); states940.Add("MD"); states940.Add("MA");
            states940.Add("MI"); states940.Add("MN"); states940.Add("MS");
            states940.Add("MO"); states940.Add("MT"); states940.Add("NE");
            states940.Add("NV"); states940.Add("NH"); states940.Add("NJ");
            states940.Add("NM"); states940.Add("NY"); states940.Add("NC");
            states940.Add("ND"); states940.Add("OH"); states940.Add("OK");
            states940.Add("OR"); states940.Add("PA"); states940.Add("RI");
            states940.Add("SC"); states940.Add("SD"); states940.Add("TN");
            states940.Add("TX"); states940.Add("UT"); states940.Add("VT");
            states940.Add("VA"); states940.Add("WA"); states940.Add("DC");
            states940.Add("WV"); states940.Add("WI"); states940.Add("WY");
            states940.Add("PR");
        }
        /// <summary>
        /// Returns records in the same order as lstEmpList; an empty list gives an empty result.
        /// strQtr only sets strReturnQuarter, since the tax period always ends with the fourth
        /// quarter of strYear.
        /// </summary>
        public List<Form940Data>
        createXML(string strQtr, string strYear, string strTransmitterID, List<string> lstEmpList, Preparer pr)
        {
            strTaxYear = strYear;

            documentCount = 0;
            Form940Data data = new Form940Data();
            List<Form940Data> datalist = new List<Form940Data>();

            //State Quarters
            if (strQtr == "1") strReturnQuarter = "1st";
            else if (strQtr == "2") strReturnQuarter = "2nd";
            else if (strQtr == "3") strReturnQuarter = "3rd";
            else strReturnQuarter = "4th";

            StringUtilities st = new StringUtilities();

            // documentCount is a field shared with createEmployerFile, so it is raised before the
            // call, which copies its value into strDocumentCount at that moment.
            lstEmpList.ForEach(emp =>
            {
                documentCount += 1;
                data = createEmployerFile(emp.ToString(), pr);
                datalist.Add(data);

                // A second document is counted when the credit reduction flag is exactly "N", when
                // no single state is set and the multi-state flag is exactly "X", or when the
                // single state is a credit-reduction state and the no-payments flag is set to
                // something other than "Y". The flags read in createEmployerFile are turned from
                // "Y" into "X", so the multi-state test looks for "X".
                if (data.strCreditReduction == ("N") || (data.strSingleStateCode == "" && data.strMultiStateContribution == "X")
                     || st.checkCreditReductionState(data.strSingleStateCode.ToString()) && data.strNoPayments != ("Y") && data.strNoPayments != null)
                {
                    // Because && binds tighter than ||, the credit-reduction-state test needs both
                    // no-payment checks to pass, while either of the first two tests alone is
                    // enough. The record is changed in place, since data is the object already
                    // added to datalist.
                    documentCount += 1;
                    data.strDocumentCount = documentCount.ToString();
                }
                // Reset so the next company starts again from 1 after the increment above.
                documentCount = 0;

            });
            return datalist;
        }
        /// <summary>
        /// Text fields from BusinessInfo, AddressInfo and the Preparer must be non-null, since
        /// string methods are called on them directly. Amounts missing from the XML become zero and
        /// missing flags stay empty.
        /// </summary>
        Form940Data
        createEmployerFile(string strCompId, Preparer pr)
        {
            Form940Data data = new Form940Data();

            DateUtilities dates = new DateUtilities();
            StringUtilities st = new StringUtilities();
            DataUtilities du = new DataUtilities();
            XMLutil xm = new XMLutil();
            Calc cs = new Calc();

            data.strCompanyId = strCompId;

            string companypath; string strPaper = "";
            // PublicVariables supplies the company folder; both the year file and fed940.xml are
            // found under it.
            PublicVariables pv = new PublicVariables(strCompId);
            companypath = pv.GetCompanyPath();
            // cmppath is the year-specific 940 file; every later get940Field read and the Schedule
            // A loop use it.
            string cmppath = st.getXML940File(companypath, strTaxYear);

            string fedcmppath = companypath + "\\fed940.xml";
            // strPaper stays empty when the year file is absent, which sends the name control
            // logic below to the business-name branch.
            if (File.Exists(cmppath))
            {
                strPaper = xm.getPRSetupField(fedcmppath, "EIDElectronic", 2);
            }

            BusinessInfo bi = new BusinessInfo();
            bi = du.getBusinessInfo(strCompId);

            // Copies the counter set by createXML, normally 1; createXML may later overwrite it
            // with 2.
            data.strDocumentCount = documentCount.ToString();
            data.strContentLocation = bi.FederalId;
            data.strContentLocation = data.strContentLocation.Replace("-", "");
            data.strContentLocation = data.strContentLocation.Replace(" ", "");

            // Ids come from the clock, and the single M format drops the leading zero on months,
            // so ids made from January to September are one character shorter than those from
            // October to December. The 940 and Schedule A ids differ only by their fixed suffixes.
            data.ReturnHeader94xstrDocumentId = System.DateTime.Now.ToString("yyyyMddHHmm");
            data.IRS940strDocumentId = System.DateTime.Now.ToString("yyMddHHmm") + "04";
            data.IRSScheduleAstrDocumentId = System.DateTime.Now.ToString("yyMddHHmm") + "39";
            // Joins today's yyMdd text with a constant DateTimeOffset formatted as yyMddHHmm; only
            // the first part varies from run to run.
            data.strElectronicPostmark = System.DateTime.Now.ToString("yyMdd") + new DateTimeOffset(2008, 05, 01, 06, 30, 00, new TimeSpan(5, 00, 00)).ToString("yyMddHHmm");


            // The quarter is always the fourth, so strTaxPeriodEndDate is the tax year's last
            // quarter end in MMddyyyy form.
            Quarter qtr = (Quarter)0;
            qtr = Quarter.Fourth;
            DateTime zfirstday = dates.GetStartOfQuarter(Convert.ToInt16(strTaxYear), qtr);
            DateTime zlastday = dates.GetEndOfQuarter(Convert.ToInt16(strTaxYear), qtr);

            data.strTaxPeriodEndDate = zlastday.ToString("MMddyyyy");
            data.strDisasterRelief = "N";
            data.strISPNumber = "";

            // Preparer identity fields are fixed literals here, not taken from pr.
            data.strPreparerBusinessName1 = "Example Filing Agent Co.";
            data.strPreparerBusinessName2 = "";
            data.strPreparerAddress1 = "100 Sample Street";
            data.strPreparerAddress2 = "";
            data.strPreparerCity = "Springfield";
            data.strPreparerEIN = "12-3456789";
            data.strPreparerState = "TX";
            data.strPreparerZipCode = "99999";


            data.strSoftwareId = "SOFTWARE_ID";
            data.strReturnType = "94x";
            string businessName = "";
            // Drops straight apostrophes and ampersands, turns curly apostrophes into spaces and
            // trims both ends, so "A & B’s Shop " becomes "A  B s Shop" with the double space
            // kept.
            data.strBusinessName1 = bi.BusinessName;
            data.strBusinessName1 = data.strBusinessName1.Replace("\'", "");
            data.strBusinessName1 = data.strBusinessName1.Replace("&", "");
            data.strBusinessName1 = data.strBusinessName1.Replace("'", "");
            data.strBusinessName1 = data.strBusinessName1.Replace("’", " ");
            data.strBusinessName1 = data.strBusinessName1.TrimStart();
            data.strBusinessName1 = data.strBusinessName1.TrimEnd();
            data.strBusinessName2 = "";
            businessName = bi.BusinessName;
            businessName = businessName.Trim();
            businessName = businessName.Replace(" ", "");
            businessName = businessName.Replace("-", "");
            businessName = businessName.Replace(",", "");
            businessName = businessName.Replace(".", "");
            businessName = businessName.Replace("’", "");

            SuperString x_Businessname = new SuperString(businessName);

            string businessname;

            // "EIDIndividual" read from fed940.xml makes the name control come from the owner
            // name; any other value, including empty, uses the business name.
            if (strPaper == "EIDIndividual")
            {
                businessname = bi.OwnerName;
                // With an empty owner name the name control is left empty rather than taken from
                // the business name.
                if (bi.OwnerName != "")
                {
                    businessname = businessname.Replace("&", "");
                    businessname = businessname.Replace("\'", "");
                    businessname = businessname.Replace("-", "");
                    businessname = businessname.Replace(",", "");
                    businessname = businessname.Replace("’", " ");

                    // Squeezes the same characters out of OwnerName as the business branch below
                    // before taking four characters.
                    string temp = bi.OwnerName;

                    businessName = temp.Trim();
                    temp = temp.Replace(" ", "");
                    temp = temp.Replace("-", "");
                    temp = temp.Replace(",", "");
                    temp = temp.Replace(".", "");
                    temp = temp.Replace("’", "");

                    SuperString x_businessname = new SuperString(temp);
                    data.strBusinessNameControl = x_businessname.Left(4);
                }
                else
                {
                    data.strBusinessNameControl = "";
                }
            }
            else
            {
                businessname = bi.BusinessName;
                businessname = businessname.Replace("&", "");
                businessname = businessname.Replace("\'", "");
                businessname = businessname.Replace("-", "");
                businessname = businessname.Replace(",", "");
                businessname = businessname.Replace("’", " ");

                // Only spaces, hyphens, commas, periods and curly apostrophes are removed;
                // straight apostrophes and ampersands stay, so "O'Day & Co" gives "O'Day&Co" and
                // then "O'Da".
                string temp = bi.BusinessName;
                temp = temp.Trim();
                temp = temp.Replace(" ", "");
                temp = temp.Replace("-", "");
                temp = temp.Replace(",", "");
                temp = temp.Replace(".", "");
                temp = temp.Replace("’", "");

                SuperString x_businessname = new SuperString(temp);
                // This branch also removes periods and curly apostrophes, so "J.B. Co" gives
                // "JBCo".
                data.strBusinessNameControl = x_businessname.Left(4);
            }

            AddressInfo addy = new AddressInfo();
            addy = du.getAdrressInfo(bi.idAddressInfo, strCompId);
            data.strBusinessAddressLine1 = addy.address1;
            data.strBusinessAddressLine1 = data.strBusinessAddressLine1.Replace("'", "");
            data.strBusinessAddressLine1 = data.strBusinessAddressLine1.Replace("&", "");
            data.strBusinessAddressLine1 = data.strBusinessAddressLine1.Replace("\'", "");
            data.strBusinessAddressLine1 = data.strBusinessAddressLine1.Replace("’", " ");
            data.strBusinessAddressLine1 = data.strBusinessAddressLine1.TrimStart();
            data.strBusinessAddressLine1 = data.strBusinessAddressLine1.TrimEnd();
            data.strBusinessAddressLine2 = addy.address2;
            data.strBusinessAddressLine2 = data.strBusinessAddressLine2.Replace("&", "");
            data.strBusinessAddressLine2 = data.strBusinessAddressLine2.TrimEnd();
            data.strBusinessAddressLine2 = data.strBusinessAddressLine2.TrimStart();
            data.strBusinessCity = addy.city;
            data.strBusinessCity = data.strBusinessCity.Replace("&", "");
            data.strBusinessCity = data.strBusinessCity.TrimStart();
            data.strBusinessCity = data.strBusinessCity.TrimEnd();
            data.strBusinessState = addy.state;
            // After removing spaces and hyphens, text that IsValidNumeric rejects becomes empty,
            // and longer values keep five characters, so "12345-6789" becomes "123456789" and then
            // "12345".
            data.strBusinessZipCode = addy.zip;
            data.strBusinessZipCode = data.strBusinessZipCode.Replace(" ", "");
            data.strBusinessZipCode = data.strBusinessZipCode.Replace("-", "");
            if (!st.IsValidNumeric(data.strBusinessZipCode)) data.strBusinessZipCode = "";
            if (data.strBusinessZipCode.Length > 5)
            {
                SuperString ss = new SuperString(data.strBusinessZipCode);
                data.strBusinessZipCode = ss.Left(5);
            }

            XMLutil x = new XMLutil();
            // A null signer e-mail becomes empty, so later string calls on it don't fail.
            if (pr.signerEmail != null) data.strSignerEmailAddress = pr.signerEmail;
            else data.strSignerEmailAddress = "";

            // EIN and content location both come from FederalId with hyphens and spaces removed.
            data.strBusinessEIN = bi.FederalId;
            data.strBusinessEIN = data.strBusinessEIN.Replace("-", "");
            data.strBusinessEIN = data.strBusinessEIN.Replace(" ", "");
            data.strBusinessAddressChange = "N";


            data.strPreparerName = "Jane Doe";
            data.strPreparerSSN = "000-00-0000";
            data.strPreparerPhone = "5550100000";
            data.strPreparerEmailAddress = "efile@preparer.example";

            data.strSelfEmployed = "N";

            data.strSignerName = pr.signerName;
            data.strSignerTitle = pr.signerTitle;
            data.strSignerSignature = pr.signerSignature;
            data.strSignerPhone = pr.signerPhone;
            // Removes parentheses, hyphens and spaces, so "(555) 123-4567" becomes "5551234567";
            // signerPhone must not be null.
            data.strSignerPhone = data.strSignerPhone.Replace("(", "");
            data.strSignerPhone = data.strSignerPhone.Replace(")", "");
            data.strSignerPhone = data.strSignerPhone.Replace("-", "");
            data.strSignerPhone = data.strSignerPhone.Replace(" ", "");
            data.strSignerPhone = data.strSignerPhone.Replace(" ", "");
            data.strSignerEmailAddress = data.strSignerEmailAddress.ToString();
            // Signed date is the current local date in MMddyyyy form.
            data.strSignerDateSigned = System.DateTime.Now.ToString("MMddyyyy");


            data.strAuthorizeThirdParty = "0";
            data.strDesigneeName = pr.designeeName;
            data.strDesigneePhone = pr.designeePhone;
            data.strDPIN = pr.DPIN;

            string str = "";
            decimal dval = 0m;

            // Section 1 of the 940 file holds the form lines; an empty state code is what
            // createXML's multi-state test looks for.
            str = xm.get940Field(cmppath, "SingleStateCode", 1);
            str = st.getIniStringValue(str);
            if (str.Length.Equals(0)) str = "";
            data.strSingleStateCode = str.ToString();


            // Check-box fields follow one rule: empty stays empty, "Y" becomes "X", and any other
            // text such as "N" passes through unchanged.
            str = ""; str = xm.get940Field(cmppath, "MultistateEmployer", 1);
            if (str == "")
                str = "";
            else if (str == "Y")
                str = "X";

            data.strMultiStateContribution = str.ToString();


            str = ""; str = xm.get940Field(cmppath, "CreditReductionApplies", 1);
            if (str == "")
                str = "";
            else if (str == "Y")
                str = "X";

            data.strCreditReduction = str.ToString();

            // Amount fields follow one rule: empty becomes "0", then Convert.ToDecimal parses with
            // the current culture and throws on non-numeric text. Wage lines use n0, which rounds
            // to whole units with group separators, so "12345.6" becomes "12,346" under en-US.
            str = ""; str = xm.get940Field(cmppath, "TotalPayments", 1);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n0");
            data.strTotalWages = str.ToString();

            str = ""; dval = default(decimal);
            str = xm.get940Field(cmppath, "ExemptPayments", 1);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n0");
            data.strExemptWagesAmt = str.ToString();

            str = ""; str = xm.get940Field(cmppath, "WagesAwardedGainsHidden", 1);
            if (str == "")
                str = "";
            else if (str == "Y")
                str = "X";

            data.strFringeBenefits = str.ToString();

            str = ""; str = xm.get940Field(cmppath, "RetirementHidden", 1);
            if (str == "")
                str = "";
            else if (str == "Y")
                str = "X";

            data.strRetirementPension = str.ToString();

            str = ""; str = xm.get940Field(cmppath, "GroupTermLifeInsHidden", 1);
            if (str == "")
                str = "";
            else if (str == "Y")
                str = "X";

            data.strGroupTermLifeIns = str.ToString();

            str = ""; str = xm.get940Field(cmppath, "DependentCareHidden", 1);
            if (str == "")
                str = "";
            else if (str == "Y")
                str = "X";

            data.strDependentCare = str.ToString();

            str = ""; str = xm.get940Field(cmppath, "OtherExemptHidden", 1);
            if (str == "")
                str = "";
            else if (str == "Y")
                str = "X";

            data.strOtherExemption = str.ToString();

            str = ""; str = xm.get940Field(cmppath, "WagesOverStateWageBase", 1);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n0");
            data.strWagesOverLimitAmt = str.ToString();

            str = ""; dval = default(decimal);
            str = xm.get940Field(cmppath, "TotalExemptWages", 1);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n0");
            data.strTotalExemptWagesAmt = str.ToString();

            str = ""; dval = default(decimal);
            str = xm.get940Field(cmppath, "TotalTaxableWages", 1);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n0");
            data.strTotalTaxableWagesAmt = str.ToString();

            str = ""; dval = default(decimal);
            str = xm.get940Field(cmppath, "TotalTax", 1);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            // Tax lines use n2 instead, so "1234.5" becomes "1,234.50" under en-US.
            str = dval.ToString("n2");
            data.strFUTATaxBeforeAdjustmentsAmt = str.ToString();

            str = ""; dval = default(decimal);
            str = xm.get940Field(cmppath, "TotalAdjustment", 1);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n2");
            data.strAdjustmentAmt = str.ToString();

            str = ""; dval = default(decimal);
            str = xm.get940Field(cmppath, "FUTAAdjustment", 1);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n2");
            data.strFUTAAdjustmentAmt = str.ToString();

            str = ""; dval = default(decimal);
            str = xm.get940Field(cmppath, "TotalCreditReduction", 1);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n2");
            data.strCreditReductionAmt = str.ToString();

            str = ""; dval = default(decimal);
            str = xm.get940Field(cmppath, "FUTATaxDeposit", 1);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n2");
            data.strFUTATaxAfterAdjustments = str.ToString();


            str = ""; dval = default(decimal);
            str = xm.get940Field(cmppath, "TotalTaxDeposit", 1);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n2");
            data.strTotalTaxDepositedAmt = str.ToString();

            str = ""; dval = default(decimal);
            str = xm.get940Field(cmppath, "BalanceDue", 1);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n2");
            data.strBalanceDue = str.ToString();

            str = ""; dval = default(decimal);
            str = xm.get940Field(cmppath, "Overpayment", 1);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n2");
            data.strOverpaymentAmt = str.ToString();

            str = ""; str = xm.get940Field(cmppath, "ApplyToNextReturn", 1);
            if (str == "")
                str = "";
            else if (str == "Y")
                str = "X";

            data.strApplyToNextReturn = str.ToString();

            str = ""; str = xm.get940Field(cmppath, "Refund", 1);
            if (str == "")
                str = "";
            else if (str == "Y")
                str = "X";

            data.strRefund = str.ToString();

            //payment
            str = ""; str = xm.get940Field(cmppath, "RoutingNumber", 1);
            if (str == "")
                str = "";

            // Routing and account numbers are copied as text with no formatting or checks.
            data.routing_number = str.ToString();

            str = ""; dval = default(decimal);
            str = xm.get940Field(cmppath, "AccountNumber", 1);
            data.account_number = str.ToString();

            str = ""; dval = default(decimal);
            // Quarterly and yearly liabilities come from section 2 of the file, with the same
            // empty-to-zero rule and n2 formatting.
            str = xm.get940Field(cmppath, "Quarter1Liability", 2);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n2");
            data.strQuarter1LiabilityAmt = str.ToString();

            str = ""; dval = default(decimal);
            str = xm.get940Field(cmppath, "Quarter2Liability", 2);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n2");
            data.strQuarter2LiabilityAmt = str.ToString();

            str = ""; dval = default(decimal);
            str = xm.get940Field(cmppath, "Quarter3Liability", 2);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n2");
            data.strQuarter3LiabilityAmt = str.ToString();

            str = ""; dval = default(decimal);
            str = xm.get940Field(cmppath, "Quarter4Liability", 2);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n2");
            data.strQuarter4LiabilityAmt = str.ToString();

            str = ""; dval = default(decimal);
            str = xm.get940Field(cmppath, "TotalLiability", 2);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n2");
            data.strTotalYearLiabilityAmt = str.ToString();


            str = ""; dval = default(decimal);

            //Get Credit Reduction States
            ScheduleA940 tempA = new ScheduleA940();
            StringUtilities name = new StringUtilities();
            decimal dTotalCreditReductionWages = (decimal)0;
            // Asks section 3 of the file for a Schedule A row for each code, in states940 order; a
            // row counts only when its FUTAStateCd matches the code asked for.
            states940.ForEach(ste =>
            {
                tempA = xm.get940ScheduleA(cmppath, "ceh", 3, ste.ToString());
                if (tempA.FUTAStateCd == ste.ToString())
                {
                    data.CreditReductionStateCode.Add(tempA.FUTAStateCd);
                    // The three lists grow together, one entry per matched state, so index i in
                    // each refers to the same state. States that checkCreditReductionState rejects
                    // get "0" wages and an empty amount.
                    if (st.checkCreditReductionState(tempA.FUTAStateCd))
                    {
                        data.CreditReductionWagesAmt.Add(tempA.TotalTaxableFUTAWagesAmt);
                        data.CreditReductionAmt.Add(tempA.CreditReductionAmt);
                        // Only credit-reduction states add to the wage total, and their wage text
                        // must parse as a decimal.
                        dTotalCreditReductionWages += Convert.ToDecimal(tempA.TotalTaxableFUTAWagesAmt);
                    }
                    else
                    {
                        data.CreditReductionWagesAmt.Add("0");
                        data.CreditReductionAmt.Add("");
                    }

                }
            });


            // The total credit reduction amount is read from the file, not summed from the
            // per-state amounts.
            str = xm.get940Field(cmppath, "TotalCreditReductionAmt", 3);
            if (str == "")
                str = "0";
            dval = Convert.ToDecimal(str);
            str = dval.ToString("n2");
            data.strTotalCreditReductionAmt = str.ToString();



            str = ""; dval = default(decimal);
            // Uses "0.00" with no group separators, so 12345.6 becomes "12345.60", unlike the n0
            // and n2 fields above.
            str = dTotalCreditReductionWages.ToString("0.00");
            data.strTotalCreditReductionWages = str.ToString();


            // Get ip address
            data._2020IpAddress = "";
            // Asks an outside web service for the public IP address once per company built. The
            // reply is trimmed, and an empty reply falls back to a fixed address. A network error
            // escapes as an exception, since nothing here catches it.
            string ipResp = new System.Net.WebClient().DownloadString("http://icanhazip.com/").Trim();
            if (ipResp == null || ipResp == "")
            {
                data._2020IpAddress = "203.0.113.10";
            }
            else
            {
                data._2020IpAddress = ipResp;
            }
            return data;
        }
    }
}
