using WELSANOR;
using System;
using System.Collections.Generic;
using System.Linq;

namespace TorsaVan
{
    class CADE7
    {
        public string strReturnQuarter;
        public string strTaxYear;
        public StateID strStateInfo;
        private string PIN;
        private int documentCount;
        /// <summary>
        /// Builds one record per company id in lstEmpList, in list order; an empty list returns an
        /// empty list.
        /// </summary>
        public List<CAdataDE7> createXML(string strQtr, string strYear, string strTransmitterID, List<string> lstEmpList)
        {
            // Any value other than Q1, Q2 or Q3, including null or lower case, is treated as
            // quarter 4.
            if (strQtr == "Q1")
                strReturnQuarter = "1";
            else if (strQtr == "Q2")
                strReturnQuarter = "2";
            else if (strQtr == "Q3")
                strReturnQuarter = "3";
            else
                strReturnQuarter = "4";
            // Kept in a field because createEmployerFile reads the year and quarter from here, so
            // both must be set before the loop below.
            strTaxYear = strYear;
            documentCount = 0;
            CAdataDE7 ca = new CAdataDE7();
            List<CAdataDE7> calist = new List<CAdataDE7>();

            lstEmpList.ForEach(emp => {
                documentCount++;
                // A new record is built for every company, so list entries never share an
                // instance.
                ca = createEmployerFile(emp.ToString());
                calist.Add(ca);
            });

            return calist;
        }
        /// <summary>
        /// Throws if strTaxYear is not a valid Int16 or if the business or address lookups return
        /// null fields, since the strings are used without null checks.
        /// </summary>
        private CAdataDE7 createEmployerFile(string strCompId)
        {
            PublicVariables pv = new PublicVariables();
            XMLutil xu = new XMLutil();
            CAdataDE7 ca = new CAdataDE7();
            Calc ce = new Calc();
            DateUtilities du = new DateUtilities();
            StringUtilities stu = new StringUtilities();
            DataUtilities data = new DataUtilities();

            ca.strCompanyId = strCompId;

            string strBeginDateTax = "";
            string strEndDateTax = "";
            List<Checkreg> lstCheck = new List<Checkreg>();
            List<Payinfo> lstPayinfo = new List<Payinfo>();

            decimal dTotalWagesYear = 0;
            decimal dTotalIncomeTaxWithheld = 0;
            decimal dUITaxableWagesYear = 0;
            decimal dUITaxesYear = 0;
            decimal dEmpTraingTaxInYear = 0;
            decimal dDITaxableWagesYear = 0;
            decimal dDITaxesYear = 0;



            strBeginDateTax = du.GetStartOfYear(Convert.ToInt16(strTaxYear)).ToString();
            strEndDateTax = du.GetEndOfYear(Convert.ToInt16(strTaxYear)).ToString();



            // De7 file header info
            ca.strContentLocation = "";
            ca.strTaxYear = strTaxYear;

            ca.strQuarter = strReturnQuarter;
            ca.strReturnType = "REGULAR";
            // The DE7 is California's return, so the account is the company's California one.
            ca.strStateEIN = ce.getStateWithholdingAccount(strCompId, "CA");
            ca.strStateEIN = ca.strStateEIN.Replace(" ", "");
            ca.strStateEIN = ca.strStateEIN.Replace("-", "");
            // Once spaces and dashes are removed, anything still non-numeric is blanked rather
            // than filed as is.
            if (!stu.IsValidNumeric(ca.strStateEIN))
                ca.strStateEIN = "";


            BusinessInfo bus = new BusinessInfo();
            bus = data.getBusinessInfo(strCompId);

            ca.strBusinessName1 = bus.BusinessName;
            ca.strBusinessName1 = ca.strBusinessName1.Replace(",", "");
            ca.strBusinessName1 = ca.strBusinessName1.Replace(".", "");
            // Commas and periods are dropped and the ampersand is escaped, so the name can be
            // placed directly into XML text.
            ca.strBusinessName1 = ca.strBusinessName1.Replace("&", "&amp;");
            ca.strBusinessName1 = ca.strBusinessName1.Trim();








            AddressInfo addr = new AddressInfo();
            addr = data.getAdrressInfo(bus.idAddressInfo, strCompId);
            ca.strAddressLine1 = addr.address1;
            ca.strAddressLine1 = ca.strAddressLine1.Trim();
            ca.strAddressLine2 = addr.address2;
            ca.strAddressLine2 = ca.strAddressLine2.Trim();
            ca.strCity = addr.city;
            ca.strCity = ca.strCity.Trim();
            // Throws if the stored state is null.
            ca.strState = addr.state.ToUpper();
            ca.strZipCode = addr.zip;
            ca.strZipCode = ca.strZipCode.Replace("-", "");
            ca.strZipCode = ca.strZipCode.Replace(" ", "");
            // A ZIP containing letters is blanked; a nine-digit ZIP such as "94105-1234" becomes
            // "941051234" and is then cut to "94105".
            if (!stu.IsValidNumeric(ca.strZipCode))
                ca.strZipCode = "";
            if (ca.strZipCode.Length > 5)
            {
                SuperString ss = new SuperString(ca.strZipCode);
                ca.strZipCode = ss.Left(5);
            }


            // Get all the numbers from the de9
            PublicVariables pcom = new PublicVariables(strCompId);
            string path;
            path = pcom.GetCompanyPath();
            string de9File;
            // All the amounts below come from the DE9 for the same year and quarter, so that file
            // has to exist before the annual record can hold real totals.
            de9File = stu.getXMLDE9File(path, strTaxYear, strReturnQuarter);



            decimal dWork = 0;
            string strWork = "";
            // Total Wages for the year listed in the De7
            // grab the de9 wages entry and put it in the de7 xml
            strWork = xu.getDE9Field(de9File, "//de9:GrossWagesAmount1", 1, "de9", "de9");
            // A missing field counts as zero; a non-numeric value throws a FormatException from
            // Convert.
            dWork = Convert.ToDecimal(strWork == "" ? "0.00" : strWork);
            dTotalWagesYear = dWork;
            // The "F" format gives two decimals under the current culture, for example 1234.5
            // becomes "1234.50".
            strWork = dTotalWagesYear.ToString("F");
            ca.strTotalWagesYear = strWork.ToString();
            strWork = "";

            // IT for the year listed in the De7
            // grab the de9 IT entry and put it in the de7  xml
            dWork = 0;
            strWork = xu.getDE9Field(de9File, "//de9:TotalWithholdingAmount1", 1, "de9", "de9");
            dWork = Convert.ToDecimal(strWork == "" ? "0.00" : strWork);
            dTotalIncomeTaxWithheld = dWork;
            strWork = dTotalIncomeTaxWithheld.ToString("F");
            ca.strTotalIncomeTaxWithheld = strWork.ToString();
            strWork = "";



            // UI TAX Rate
            // grab the de9 UI Rate entry and put it in the de7  xml
            dWork = 0;
            strWork = xu.getDE9Field(de9File, "//de9:RateInformation/de9:Rate1", 1, "de9", "de9");
            dWork = Convert.ToDecimal(strWork == "" ? "000.00" : strWork);
            // The DE9 rate is divided by 100 and written without rounding; for example "3.40"
            // becomes "0.034".
            dWork = dWork / 100;
            strWork = dWork.ToString("0.############################");

            SuperString ssU = new SuperString(strWork);
            // Keeps at most the last six characters, which shortens a rate with more than four
            // decimal places after division, such as "0.03125".
            strWork = ssU.Right(6);
            ca.strUITaxRate = strWork.ToString();
            strWork = "";


            // Total UI Taxable Wages for the year listed in the De7
            // grab the de9 UI chedk wages entry and put it in the de7  xml
            dWork = 0;
            strWork = xu.getDE9Field(de9File, "//de9:TaxableUIWagesAmount1", 1, "de9", "de9");
            dWork = Convert.ToDecimal(strWork == "" ? "0.00" : strWork);
            dUITaxableWagesYear = dWork;
            strWork = dUITaxableWagesYear.ToString("F");
            ca.strUITaxableWagesYear = strWork.ToString();
            strWork = "";

            // Total UI Taxes for the year listed in the De7
            // grab the de9 UI tax entry and put it in the de7  xml
            dWork = 0;
            strWork = xu.getDE9Field(de9File, "//de9:TotalUITaxAmount1", 1, "de9", "de9");
            dWork = Convert.ToDecimal(strWork == "" ? "0.00" : strWork);
            dUITaxesYear = dWork;
            strWork = dUITaxesYear.ToString("F");
            ca.strUITaxesYear = strWork.ToString();
            strWork = "";






            // Employment Training Tax Rate
            // grab the de9 UI Rate entry and put it in the de7  xml
            dWork = 0;
            strWork = xu.getDE9Field(de9File, "//de9:EmploymentTrainingTaxRateAmount1", 1, "de9", "de9");
            dWork = Convert.ToDecimal(strWork == "" ? "000.00" : strWork);
            // The training tax rate is scaled and trimmed the same way as the UI rate.
            dWork = dWork / 100;
            strWork = dWork.ToString("0.############################");

            SuperString ssE = new SuperString(strWork);
            strWork = ssE.Right(6);
            ca.strEmploymentTrainingTaxRate = strWork.ToString();
            strWork = "";


            // Total Employment Training Tax for the year listed in the De7
            // grab the de9 Emp train Tax amout entry and put it in the de7  xml
            dWork = 0;
            strWork = xu.getDE9Field(de9File, "//de9:EmploymentTrainingTaxAmount1", 1, "de9", "de9");
            dWork = Convert.ToDecimal(strWork == "" ? "0.00" : strWork);
            dEmpTraingTaxInYear = dWork;
            strWork = dEmpTraingTaxInYear.ToString("F");
            ca.strEmploymentTrainingTaxesYear = strWork.ToString();
            strWork = "";
            // DI TAX Rate
            // grab the de9 DI Rate entry and put it in the de7  xml
            dWork = 0;
            strWork = xu.getDE9Field(de9File, "//de9:RateInformation/de9:Rate2", 1, "de9", "de9");
            // Rate2 inside RateInformation is read as the disability insurance rate; it is scaled
            // the same way as Rate1.
            dWork = Convert.ToDecimal(strWork == "" ? "000.00" : strWork);
            dWork = dWork / 100;
            strWork = dWork.ToString("0.############################");

            SuperString ssD = new SuperString(strWork);
            strWork = ssD.Right(6);
            ca.strDITaxRate = strWork.ToString();
            strWork = "";


            // Total DI Taxable Wages for the year listed in the De7
            // grab the de9 DI wages and put it in the de7  xml
            dWork = 0;
            strWork = xu.getDE9Field(de9File, "//de9:TaxableDIWagesAmount1", 1, "de9", "de9");
            dWork = Convert.ToDecimal(strWork == "" ? "0.00" : strWork);
            dDITaxableWagesYear = dWork;
            strWork = dDITaxableWagesYear.ToString("F");
            ca.strDITaxableWagesYear = strWork.ToString();
            strWork = "";

            // Total DI Taxes for the year listed in the De7
            // grab the de9 DI tax entry and put it in the de7  xml
            dWork = 0;
            strWork = xu.getDE9Field(de9File, "//de9:TotalDITaxAmount1", 1, "de9", "de9");
            dWork = Convert.ToDecimal(strWork == "" ? "0.00" : strWork);
            dDITaxesYear = dWork;
            strWork = dDITaxesYear.ToString("F");
            ca.strDITaxesYear = strWork.ToString();
            strWork = "";

            // Total Contribution for the year listed in the De7
            // grab the de9 TotalContributionAmount1 and put it in the de7  xml
            dWork = 0;
            // Copied straight from the DE9 and not recomputed from the separate UI, training and
            // disability amounts above.
            strWork = xu.getDE9Field(de9File, "//de9:TotalContributionAmount1", 1, "de9", "de9");
            dWork = Convert.ToDecimal(strWork == "" ? "0.00" : strWork);
            strWork = dWork.ToString("F");
            ca.strTotalContributionYear = strWork.ToString();
            strWork = "";


            // Total Credits for the year listed in the De7
            // grab the de9 TotalCreditsAdjustmentAmount1 and put it in the de7  xml
            dWork = 0;
            strWork = xu.getDE9Field(de9File, "//de9:TotalCreditsAdjustmentAmount1", 1, "de9", "de9");
            dWork = Convert.ToDecimal(strWork == "" ? "0.00" : strWork);
            // A negative credit adjustment is reported as zero, so this field never goes below
            // 0.00.
            if (dWork < 0)
                dWork = 0;
            strWork = dWork.ToString("F");
            ca.strTotalCreditsYear = strWork.ToString();
            strWork = "";

            return ca;

        }
    }
}
