/*
 * Builds one CAdataDE7 record for each employer id, for a given quarter and tax year. createXML
 * maps the incoming quarter text onto strReturnQuarter and stores the year in strTaxYear, then
 * calls createEmployerFile once per id. Those two fields are the state the helper reads, so it
 * gives meaningful results only when called from createXML after they are set. The helper fills
 * company details from Calc and DataUtilities lookups. It then reads totals and rates through
 * XMLutil.getDE9Field from a per-company file found by company path, year and quarter, and turns
 * each value into a formatted string.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using eEFiling;

namespace TorsaVan
{
    /// <summary>
    /// Instance fields carry the quarter and year from createXML into createEmployerFile, so two
    /// concurrent createXML calls on one instance would overwrite each other's quarter and year.
    /// </summary>
    class CADE7
    {
        #region member variables
        /// <summary>
        /// Set by createXML from the quarter argument and copied into every record;
        /// createEmployerFile also passes it to getXMLDE9File to choose which file is read.
        /// </summary>
        public string strReturnQuarter;
        /// <summary>
        /// Stored unchanged from strYear; createEmployerFile converts it with Convert.ToInt16,
        /// which throws FormatException for non-numeric text and OverflowException above 32767.
        /// </summary>
        public string strTaxYear;
        public StateID strStateInfo;
        private string PIN;
        /// <summary>
        /// Reset to zero at the start of createXML and raised once per employer id, so after the
        /// loop it equals the number of ids processed.
        /// </summary>
        private int documentCount;
        #endregion
        public List<CAdataDE7> createXML(string strQtr, string strYear, string strTransmitterID, List<string> lstEmpList)
        {
            // Three looked-up quarter values are tested in order, each mapped to its own output
            // value; any other input, including null, falls through to the last branch instead of
            // failing.
            if (strQtr == StringResources.StringLookup.eHJNYN113(28250))
                strReturnQuarter = StringResources.StringLookup.eHJNYN113(28276);
            else if (strQtr == StringResources.StringLookup.eHJNYN113(28282))
                strReturnQuarter = StringResources.StringLookup.eHJNYN113(28308);
            else if (strQtr == StringResources.StringLookup.eHJNYN113(28314))
                strReturnQuarter = StringResources.StringLookup.eHJNYN113(28340);
            else
                strReturnQuarter = StringResources.StringLookup.eHJNYN113(28346);
            
            strTaxYear = strYear;
            documentCount = 0;
            CAdataDE7 ca = new CAdataDE7();
            List<CAdataDE7> calist = new List<CAdataDE7>();
            // Records are produced in list order, one per id, so the result has the same count and
            // order as lstEmpList; an empty list gives an empty result, and a null list throws
            // NullReferenceException.
            lstEmpList.ForEach(delegate(String emp)
            {
                documentCount = documentCount + 1;
                ca = createEmployerFile(emp.ToString());
                calist.Add(ca);
            });

            return calist;
        }
        
        /// <summary>
        /// Assembles one record for strCompId from the year and quarter already set by createXML;
        /// nothing here catches exceptions, so a failed lookup or numeric conversion aborts the
        /// whole createXML call.
        /// </summary>
        private CAdataDE7 createEmployerFile(string strCompId)
        {
            PublicVariables objPubVar = new PublicVariables();
            XMLutil objXMLUtil = new XMLutil();
            CAdataDE7 strAdata = new CAdataDE7();
            Calc objCalc = new Calc();
            DateUtilities objDateUtilities = new DateUtilities();
            StringUtilities objStringUtil = new StringUtilities();
            DataUtilities objDatUtil = new DataUtilities();
            strAdata.strCompanyId = strCompId;

            string strStartYear = "";
            string strEndYear = "";

            List<Checkreg> lstCheckreg = new List<Checkreg>();
            List<Payinfo> lstPayInfo = new List<Payinfo>();

            decimal dl_FEDERAL_subject_gross_pay_for_quarter = 0;
            decimal dl_FEDERAL_tax_withheld_for_quarter = 0;
            decimal dl_OASDI_taxable_wages_for_quarter = 0;
            decimal dl_OASDI_employee_tax_withheld_for_quarter = 0;
            decimal dl_Medicare_taxable_wages_for_quarter = 0;
            decimal dl_Medicare_employee_tax_withheld_for_quarter = 0;
            strStartYear = objDateUtilities.GetStartOfYear(Convert.ToInt16(strTaxYear)).ToString();
            strEndYear = objDateUtilities.GetEndOfYear(Convert.ToInt16(strTaxYear)).ToString();
            strAdata.strContentLocation = "";
            strAdata.strTaxYear = strTaxYear;
            strAdata.strQuarter = strReturnQuarter;
            strAdata.strReturnType = StringResources.StringLookup.eHJNYN113(28352); 
            // The withholding account has two looked-up substrings removed and is then blanked if
            // IsValidNumeric rejects what remains, so the record holds either a number-only string
            // or an empty one.
            strAdata.strStateEIN = objCalc.getStateWithholdingAccount(strCompId, StringResources.StringLookup.eHJNYN113(28378));
            strAdata.strStateEIN = strAdata.strStateEIN.Replace(StringResources.StringLookup.eHJNYN113(28386), "");
            strAdata.strStateEIN = strAdata.strStateEIN.Replace(StringResources.StringLookup.eHJNYN113(28392), "");
            if (!objStringUtil.IsValidNumeric(strAdata.strStateEIN))
                strAdata.strStateEIN = "";
            BusinessInfo objBussinessInfo = new BusinessInfo();
            objBussinessInfo = objDatUtil.getBusinessInfo(strCompId);

            strAdata.strBusinessName1 = objBussinessInfo.BusinessName;
            // Two looked-up substrings are removed and a third is replaced by another looked-up
            // value; trimming runs last so spaces exposed by those removals are cut too.
            strAdata.strBusinessName1 = strAdata.strBusinessName1.Replace(StringResources.StringLookup.eHJNYN113(28398),"");
            strAdata.strBusinessName1 = strAdata.strBusinessName1.Replace(StringResources.StringLookup.eHJNYN113(28404),"");
            strAdata.strBusinessName1 = strAdata.strBusinessName1.Replace(StringResources.StringLookup.eHJNYN113(28410),StringResources.StringLookup.eHJNYN113(28418));
            strAdata.strBusinessName1 = strAdata.strBusinessName1.Trim();

            AddressInfo objAdrrInfo = new AddressInfo();
            // The address is fetched by the business record's idAddressInfo together with the
            // company id, so it depends on getBusinessInfo having returned a record.
            objAdrrInfo = objDatUtil.getAdrressInfo(objBussinessInfo.idAddressInfo, strCompId);

            strAdata.strAddressLine1 = objAdrrInfo.address1;
            strAdata.strAddressLine1 = strAdata.strAddressLine1.Trim();
            strAdata.strAddressLine2 = objAdrrInfo.address2;
            strAdata.strAddressLine2 = strAdata.strAddressLine2.Trim();
            strAdata.strCity = objAdrrInfo.city;
            strAdata.strCity = strAdata.strCity.Trim();
            // State is upper-cased but, unlike the other address parts, not trimmed.
            strAdata.strState = objAdrrInfo.state.ToUpper();
            strAdata.strZipCode = objAdrrInfo.zip;
            // Two looked-up substrings are removed and non-numeric text is blanked before the
            // length check; a nine-digit value passes the numeric test, has length 9 > 5 and is
            // cut with SuperString.Left(5), while a blanked zip has length 0 and skips the cut.
            strAdata.strZipCode = strAdata.strZipCode.Replace(StringResources.StringLookup.eHJNYN113(28424),"");
            strAdata.strZipCode = strAdata.strZipCode.Replace(StringResources.StringLookup.eHJNYN113(28430),"");
            if (!objStringUtil.IsValidNumeric(strAdata.strZipCode))
                strAdata.strZipCode = "";
            if (strAdata.strZipCode.Length>5)
            {
                SuperString ss =new SuperString(strAdata.strZipCode);
                strAdata.strZipCode = ss.Left(5);
            }
            #region De9File Processing
            // A second PublicVariables, built with the company id, supplies the company path that
            // getXMLDE9File combines with year and quarter to name the file every field below is
            // read from.
            PublicVariables objPublicVars = new PublicVariables(strCompId);
            
            string strFilePath= objPublicVars.GetCompanyPath();
            string PathName = objStringUtil.getXMLDE9File(strFilePath, strTaxYear, strReturnQuarter);
            decimal lngCount = 0;
            // Each field follows the same steps: read it by a looked-up name, substitute a
            // looked-up default when the read returns empty, parse it with Convert.ToDecimal
            // (which throws on text it cannot parse), and reformat it with a looked-up format
            // string.
            string _strData = objXMLUtil.getDE9Field(PathName, StringResources.StringLookup.eHJNYN113(28436), 1, "", "");
            _strData = (_strData == "" ? StringResources.StringLookup.eHJNYN113(28452) : _strData);
            lngCount = Convert.ToDecimal(_strData);
            _strData = lngCount.ToString(StringResources.StringLookup.eHJNYN113(28464));
            strAdata.strTotalWagesYear = _strData.ToString();

            _strData = "";
            lngCount = 0;
            _strData = objXMLUtil.getDE9Field(PathName, StringResources.StringLookup.eHJNYN113(28472), 1, "", "");

            _strData = (_strData == "" ? StringResources.StringLookup.eHJNYN113(28490) : _strData);
            lngCount = Convert.ToDecimal(_strData);
            _strData = lngCount.ToString(StringResources.StringLookup.eHJNYN113(28502));
            strAdata.strTotalIncomeTaxWithheld = _strData.ToString();

            _strData = "";
            lngCount = 0;
            _strData = objXMLUtil.getDE9Field(PathName, StringResources.StringLookup.eHJNYN113(28510), 1, "", "");

            _strData = (_strData == "" ? StringResources.StringLookup.eHJNYN113(28526) : _strData);
            lngCount = Convert.ToDecimal(_strData);
            // Rate fields are divided by 100 before formatting, so a stored 340 becomes 3.4; the
            // stored rate is whatever SuperString.Right(6) keeps of the formatted text.
            lngCount /= 100;
            _strData = lngCount.ToString(StringResources.StringLookup.eHJNYN113(28538));
            SuperString ss_2 = new SuperString(_strData);
            _strData = ss_2.Right(6);
            strAdata.strUITaxRate = _strData.ToString();

            _strData = "";
            lngCount = 0;
            _strData = objXMLUtil.getDE9Field(PathName, StringResources.StringLookup.eHJNYN113(28546), 1, "", "");

            _strData = (_strData == "" ? StringResources.StringLookup.eHJNYN113(28562) : _strData);
            lngCount = Convert.ToDecimal(_strData);
            _strData = lngCount.ToString(StringResources.StringLookup.eHJNYN113(28574));
            strAdata.strUITaxableWagesYear = _strData.ToString();
            
            _strData = "";
            lngCount = 0;
            _strData = objXMLUtil.getDE9Field(PathName, StringResources.StringLookup.eHJNYN113(28582), 1, "", "");

            _strData = (_strData == "" ? StringResources.StringLookup.eHJNYN113(28598) : _strData);
            lngCount = Convert.ToDecimal(_strData);
            _strData = lngCount.ToString(StringResources.StringLookup.eHJNYN113(28610));
            strAdata.strUITaxesYear = _strData.ToString();

            _strData = "";
            lngCount = 0;
            _strData = objXMLUtil.getDE9Field(PathName, StringResources.StringLookup.eHJNYN113(28618), 1, "", "");

            _strData = (_strData == "" ? StringResources.StringLookup.eHJNYN113(28634) : _strData);
            lngCount = Convert.ToDecimal(_strData);
            // Same divide-by-100 and Right(6) treatment as the UI rate above.
            lngCount /= 100;
            _strData = lngCount.ToString(StringResources.StringLookup.eHJNYN113(28646));
            SuperString ss_3 = new SuperString(_strData);
            _strData = ss_3.Right(6);
            strAdata.strEmploymentTrainingTaxRate = _strData.ToString();

            _strData = "";
            lngCount = 0;
            _strData = objXMLUtil.getDE9Field(PathName, StringResources.StringLookup.eHJNYN113(28654), 1, "", "");

            _strData = (_strData == "" ? StringResources.StringLookup.eHJNYN113(28670) : _strData);
            lngCount = Convert.ToDecimal(_strData);
            _strData = lngCount.ToString(StringResources.StringLookup.eHJNYN113(28682));
            strAdata.strEmploymentTrainingTaxesYear = _strData.ToString();

            _strData = "";
            lngCount = 0;
            _strData = objXMLUtil.getDE9Field(PathName, StringResources.StringLookup.eHJNYN113(28690), 1, "", "");

            _strData = (_strData == "" ? StringResources.StringLookup.eHJNYN113(28706) : _strData);
            lngCount = Convert.ToDecimal(_strData);
            // Same divide-by-100 and Right(6) treatment as the other two rates.
            lngCount /= 100;
            _strData = lngCount.ToString(StringResources.StringLookup.eHJNYN113(28718));
            SuperString ss_4 = new SuperString(_strData);
            _strData = ss_4.Right(6);
            strAdata.strDITaxRate = _strData.ToString();

            _strData = "";
            lngCount = 0;
            _strData = objXMLUtil.getDE9Field(PathName, StringResources.StringLookup.eHJNYN113(28726), 1, "", "");

            _strData = (_strData == "" ? StringResources.StringLookup.eHJNYN113(28744) : _strData);
            lngCount = Convert.ToDecimal(_strData);
            _strData = lngCount.ToString(StringResources.StringLookup.eHJNYN113(28756));
            strAdata.strDITaxableWagesYear = _strData.ToString();

            _strData = "";
            lngCount = 0;
            _strData = objXMLUtil.getDE9Field(PathName, StringResources.StringLookup.eHJNYN113(28764), 1, "", "");

            _strData = (_strData == "" ? StringResources.StringLookup.eHJNYN113(28782) : _strData);
            lngCount = Convert.ToDecimal(_strData);
            _strData = lngCount.ToString(StringResources.StringLookup.eHJNYN113(28794));
            strAdata.strDITaxesYear = _strData.ToString();

            _strData = "";
            lngCount = 0;
            _strData = objXMLUtil.getDE9Field(PathName, StringResources.StringLookup.eHJNYN113(28802), 1, "", "");

            _strData = (_strData == "" ? StringResources.StringLookup.eHJNYN113(28820) : _strData);
            lngCount = Convert.ToDecimal(_strData);
            _strData = lngCount.ToString(StringResources.StringLookup.eHJNYN113(28832));
            strAdata.strTotalContributionYear = _strData.ToString();

            _strData = "";
            lngCount = 0;
            _strData = objXMLUtil.getDE9Field(PathName, StringResources.StringLookup.eHJNYN113(28840), 1, "", "");

            _strData = (_strData == "" ? StringResources.StringLookup.eHJNYN113(28858) : _strData);
            lngCount = Convert.ToDecimal(_strData);
            // Only the credits field is clamped: a negative value such as -12.5 becomes 0 before
            // formatting, so this field never carries a negative amount.
            lngCount = (lngCount < 0 ? 0 : lngCount);
            _strData = lngCount.ToString(StringResources.StringLookup.eHJNYN113(28870));
            strAdata.strTotalCreditsYear = _strData.ToString();

            _strData = "";
            lngCount = 0;

            #endregion
            // Fields not assigned here, such as strBusinessName2, strPhoneNumber and
            // strWHOverpayment, keep their default null.
            return strAdata;
        }
    }
}
