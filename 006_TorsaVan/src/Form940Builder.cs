/*
 * Builds one Form940Data record per company for a Form 940 (FUTA) return. It draws on the
 * company's saved 940 worksheet for the tax year, its payroll setup file, its business and address
 * records, and the preparer and signer details passed in. createXML sets the shared tax year,
 * return quarter and document counter, then calls createEmployerFile for each company ID in list
 * order. createEmployerFile reads strTaxYear, documentCount and states940, so it relies on
 * createXML having set them first. Most worksheet values are fetched by field name, defaulted when
 * blank and reformatted, and Schedule A rows are gathered state by state in the order of
 * states940.
 */
using System;

using System.IO;



using System.Collections.Generic;



using WELSANOR;



using TorsaVan;



namespace TorsaVan

{
	/// <summary>
	/// Not thread-safe across calls: strTaxYear, strReturnQuarter and documentCount are instance
	/// fields that each createXML call overwrites.
	/// </summary>
	class Form940Builder
	{
		/// <summary>
		/// Set by createXML and read by createEmployerFile, both to find the year's 940 worksheet
		/// and as the year for the period end date, so it must convert with Convert.ToInt16.
		/// </summary>
		public string strTaxYear;
		/// <summary>
		/// Always one of "1" to "4" after createXML runs.
		/// </summary>
		public string strReturnQuarter;

		/// <summary>
		/// Per-company counter that createXML raises to 1 before each createEmployerFile call and
		/// may raise to 2 afterwards; it is reset to 0 between companies.
		/// </summary>
		private int documentCount;
		/// <summary>
		/// The order of this list sets the order of the three parallel Schedule A lists on each
		/// Form940Data, because the loop in createEmployerFile walks it front to back.
		/// </summary>
		private List<string> states940;

		public Form940Builder()
		{

			// Filled with 55 two-letter codes, covering the states plus DC, GU, MP, PR and VI.
			states940 = new List<string>();
			states940.Add("AL");
			states940.Add("AK");
			states940.Add("AZ");
			states940.Add("AR");
			states940.Add("CA");
			states940.Add("CO");
			states940.Add("CT");
			states940.Add("DE");
			states940.Add("DC");
			states940.Add("FL");
			states940.Add("GA");
			states940.Add("GU");
			states940.Add("HI");
			states940.Add("ID");
			states940.Add("IL");
			states940.Add("IN");
			states940.Add("IA");
			states940.Add("KS");
			states940.Add("KY");
			states940.Add("LA");
			states940.Add("ME");
			states940.Add("MD");
			states940.Add("MA");
			states940.Add("MI");
			states940.Add("MN");
			states940.Add("MS");
			states940.Add("MO");
			states940.Add("MT");
			states940.Add("NE");
			states940.Add("NV");
			states940.Add("NH");
			states940.Add("NJ");
			states940.Add("NM");
			states940.Add("NY");
			states940.Add("NC");
			states940.Add("ND");
			states940.Add("MP");
			states940.Add("OH");
			states940.Add("OK");
			states940.Add("OR");
			states940.Add("PA");
			states940.Add("PR");
			states940.Add("RI");
			states940.Add("SC");
			states940.Add("SD");
			states940.Add("TN");
			states940.Add("TX");
			states940.Add("UT");
			states940.Add("VT");
			states940.Add("VI");
			states940.Add("VA");
			states940.Add("WA");
			states940.Add("WV");
			states940.Add("WI");
			states940.Add("WY");
		}

		/// <summary>
		/// Returns one Form940Data per entry of lstEmpList, in the same order; a repeated ID
		/// produces a repeated entry and an empty list returns an empty list. strYear must be set
		/// because createEmployerFile reads it through strTaxYear.
		/// </summary>
		public List<Form940Data> createXML(string strQtr, string strYear, string strTransmitterID, List<string> lstEmpList, PreparerInfo PreparerInfo)
		{

			// Stored before the loop because createEmployerFile takes the year from this field
			// rather than from a parameter.
			strTaxYear = strYear;
			documentCount = 0;
			// This first instance is only a placeholder; every loop pass replaces it with the
			// record createEmployerFile builds.
			Form940Data data = new Form940Data();
			List<Form940Data> datalist = new List<Form940Data>();

			// Only "01", "02" and "03" map to their own quarter; "04", "4", an empty string and
			// null all fall to "4".
			if (strQtr == "01")
				strReturnQuarter = "1";
			else if (strQtr == "02")
				strReturnQuarter = "2";
			else if (strQtr == "03")
				strReturnQuarter = "3";
			else
				strReturnQuarter = "4";

			StringUtilities TextHelper = new StringUtilities();

			lstEmpList.ForEach(delegate (String emp)
			{
				// Makes the counter 1 before the build, so createEmployerFile records "1" in
				// strDocumentCount.
				documentCount = documentCount + 1;
				data = createEmployerFile(emp.ToString(), PreparerInfo);
				datalist.Add(data);

				// Example: credit reduction "1" with single state "" and multi-state "1" enters
				// the block. Credit reduction "1" with single state "" and multi-state "" does
				// not.
				if ((data.strCreditReduction == "1") && (data.strSingleStateCode != "" || data.strMultiStateContribution == "1"))
				{
					// The single-state code is tested when present. A company that reached this block
					// through the multi-state flag alone skips the state check.
					if ((data.strSingleStateCode == "" || TextHelper.checkCreditReductionState(data.strSingleStateCode.ToString())) && data.strNoPayments != "1" && data.strNoPayments != null)
					{
						// The Schedule A counts as a second document here. With strNoPayments "0"
						// the record's strDocumentCount becomes "2"; with "1" or null it stays at
						// "1".
						documentCount = documentCount + 1;
						data.strDocumentCount = documentCount.ToString();
					}
				}

				// Without this reset the counter would carry over, and the next company would
				// start at 2 or 3 instead of 1.
				documentCount = 0;
			});

			return datalist;
		}

		/// <summary>
		/// build single company information
		/// </summary>
		/// <param name="strCompId">companyId</param>
		/// <returns>_940 data structure</returns>
		private Form940Data createEmployerFile(string strCompId, PreparerInfo pr)
		{
			// Builds the whole record for one company from its stored files and pr. The only
			// shared state it reads is strTaxYear, documentCount and states940, so it is meant to
			// run from createXML.
			Form940Data data = new Form940Data();
			DateUtilities du = new DateUtilities();
			StringUtilities TextHelper = new StringUtilities();
			DataUtilities du1 = new DataUtilities();
			XMLutil XmlHelper = new XMLutil();
			Calc c1 = new Calc();
			data.strCompanyId = strCompId;

			string strCompPath;

			string strMinStatesPayingContributionsRate = "";

			// Every file path below is built from this company folder path.
			PublicVariables pv = new PublicVariables(strCompId);
    		strCompPath = pv.GetCompanyPath();

			// cmppath is the year-specific 940 worksheet that nearly every field below is read
			// from; the payroll setup path is formed by appending a fixed file name to the same
			// folder.
			string cmppath = TextHelper.getXML940File(strCompPath, strTaxYear);
			string strCompPayrrollXMLPath = strCompPath + WELSANOR.Environment.COMPANY_PR_SETUP_FILE;

			// When the year's worksheet is missing, the setup field is not read and stays "". The
			// name control then comes from the business name rather than the owner name.
			if (File.Exists(cmppath))
			{
				// The value "Owner" switches the name control source to comp.OwnerName in the
				// branch further down.
				strMinStatesPayingContributionsRate = XmlHelper.getPRSetupField(strCompPayrrollXMLPath, WELSANOR.Environment.PR_MIN_STATES_PAYING_CONTRI_APPEARS, 2);
			}

			BusinessInfo comp = new BusinessInfo();
			comp = du1.getBusinessInfo(strCompId);

			// Records the counter as createXML left it, which is "1" for each company in that
			// loop; createXML may later raise it to "2".
			data.strDocumentCount = documentCount.ToString();
			// Dashes and spaces are stripped from the federal ID, so "12-3456789" becomes
			// "123456789". strBusinessEIN below is cleaned the same way.
			data.strContentLocation = comp.FederalId;
			data.strContentLocation = data.strContentLocation.Replace("-", "");
			data.strContentLocation = data.strContentLocation.Replace(" ", "");

			// All three IDs are built from the time of day, and the suffixes CTC1 and CTC2 tell
			// the 940 and Schedule A IDs apart.
			data.ReturnHeader94xstrDocumentId = System.DateTime.Now.ToString("HHmmsss");
			data.IRS940strDocumentId = System.DateTime.Now.ToString("HHmmsss") + "CTC1";
			data.IRSScheduleAstrDocumentId = System.DateTime.Now.ToString("HHmmsss") + "CTC2";
			// The date, time and offset all come from the same moment when the return is built.
			DateTimeOffset postmark = DateTimeOffset.Now;
			// At 14:05:07 with a -05:00 offset the time part reads "T14:05:07.7-5". The s after
			// the dot repeats the seconds without padding, and z gives the hour offset without
			// padding.
			data.strElectronicPostmark = postmark.ToString("yyyyMMdd") + postmark.ToString("THH:mm:ss.sz");

			Quarter q = 0;
			// The quarter is fixed at the fourth, whatever strQtr was, so the period end date is
			// always the end of the tax year's last quarter.
			q = Quarter.Fourth;
			DateTime start, end;
			start = du.GetStartOfQuarter(Convert.ToInt16(strTaxYear), q);
			end = du.GetEndOfQuarter(Convert.ToInt16(strTaxYear), q);
			data.strTaxPeriodEndDate = end.ToString("yyyyMMdd");
			data.strDisasterRelief = "0";
			data.strISPNumber = "0";
			// These preparer and software values are the same for every company this builder
			// handles.
			data.strPreparerBusinessName1 = "SAMPLE PAYROLL SERVICES INC";
			data.strPreparerBusinessName2 = "";
			data.strPreparerAddress1 = "100 MAIN ST";
			data.strPreparerAddress2 = "";
			data.strPreparerCity = "SAMPLETOWN";
			data.strPreparerEIN = "PREPARER_EIN";
			data.strPreparerState = "NC";
			data.strPreparerZipCode = "123450000";
			data.strSoftwareId = "SOFTWARE_ID";
			data.strReturnType = "94X";



			string strBusName = "";

			// Dashes, commas and periods are removed, one pass collapses double spaces, and the
			// ends are trimmed, so " Acme-Co, Inc. " becomes "AcmeCo Inc".
			data.strBusinessName1 = comp.BusinessName;
			data.strBusinessName1 = data.strBusinessName1.Replace("-", "");
			data.strBusinessName1 = data.strBusinessName1.Replace(",", "");
			data.strBusinessName1 = data.strBusinessName1.Replace(".", "");
			data.strBusinessName1 = data.strBusinessName1.Replace("  ", " ");
			data.strBusinessName1 = data.strBusinessName1.TrimStart();
			data.strBusinessName1 = data.strBusinessName1.TrimEnd();
			data.strBusinessName2 = "";

			strBusName = comp.BusinessName;
			strBusName = strBusName.Trim();
			strBusName = strBusName.Replace(",", "");
			strBusName = strBusName.Replace("'", "");
			strBusName = strBusName.Replace(" ", "");
			strBusName = strBusName.Replace(".", "");
			strBusName = strBusName.Replace("-", "");

			SuperString s = new SuperString(strBusName);

			string strEmpBusName = "";
			// The name control is the first four characters left after cleaning. In the owner
			// branch "O'Neil, Pat" becomes "ONeilPat", giving "ONei". In the business branch
			// periods and dashes are kept, so "A.B. Co" becomes "A.B.Co", giving "A.B.".
			if (strMinStatesPayingContributionsRate == "Owner")
			{
				strEmpBusName = comp.OwnerName;
				// An owner name of "" yields an empty name control rather than falling back to the
				// business name.
				if (comp.OwnerName != "")
				{
					strEmpBusName = strEmpBusName.Replace(",", "");
					strEmpBusName = strEmpBusName.Replace("'", "");
					strEmpBusName = strEmpBusName.Replace(" ", "");
					strEmpBusName = strEmpBusName.Replace(".", "");
					strEmpBusName = strEmpBusName.Replace("-", "");

					string strEmpBusNameControl = comp.OwnerName;
					strBusName = strEmpBusNameControl.Trim();
					strEmpBusNameControl = strEmpBusNameControl.Replace(",", "");
					strEmpBusNameControl = strEmpBusNameControl.Replace("'", "");
					strEmpBusNameControl = strEmpBusNameControl.Replace(" ", "");
					strEmpBusNameControl = strEmpBusNameControl.Replace(".", "");
					strEmpBusNameControl = strEmpBusNameControl.Replace("-", "");

					SuperString s1 = new SuperString(strEmpBusNameControl);
					data.strBusinessNameControl = s1.Left(4);
				}
				else
				{
					data.strBusinessNameControl = "";
				}
			}
			else
			{
				strEmpBusName = comp.BusinessName;
				strEmpBusName = strEmpBusName.Replace(",", "");
				strEmpBusName = strEmpBusName.Replace("'", "");
				strEmpBusName = strEmpBusName.Replace(" ", "");
				strEmpBusName = strEmpBusName.Replace(".", "");
				strEmpBusName = strEmpBusName.Replace("-", "");

				string strEmpBusNameControl = comp.BusinessName;
				strEmpBusNameControl = strEmpBusNameControl.Trim();
				strEmpBusNameControl = strEmpBusNameControl.Replace(",", "");
				strEmpBusNameControl = strEmpBusNameControl.Replace("'", "");
				strEmpBusNameControl = strEmpBusNameControl.Replace(" ", "");

				SuperString s1 = new SuperString(strEmpBusNameControl);
				data.strBusinessNameControl = s1.Left(4);
			}







			AddressInfo adr = new AddressInfo();

			// The address is looked up by the business record's address ID together with the
			// company ID.
			adr = du1.getAdrressInfo(comp.idAddressInfo, strCompId);

			data.strBusinessAddressLine1 = adr.address1;
			data.strBusinessAddressLine1 = data.strBusinessAddressLine1.Replace(",", "");
			data.strBusinessAddressLine1 = data.strBusinessAddressLine1.Replace(",", "");
			data.strBusinessAddressLine1 = data.strBusinessAddressLine1.Replace(",", "");
			data.strBusinessAddressLine1 = data.strBusinessAddressLine1.Replace("  ", " ");
			data.strBusinessAddressLine1 = data.strBusinessAddressLine1.TrimStart();
			data.strBusinessAddressLine1 = data.strBusinessAddressLine1.TrimEnd();
			data.strBusinessAddressLine2 = adr.address2;
			data.strBusinessAddressLine2 = data.strBusinessAddressLine2.Replace(",", "");
			data.strBusinessAddressLine2 = data.strBusinessAddressLine2.TrimEnd();
			data.strBusinessAddressLine2 = data.strBusinessAddressLine2.TrimStart();
			data.strBusinessCity = adr.city;
			data.strBusinessCity = data.strBusinessCity.Replace(",", "");
			data.strBusinessCity = data.strBusinessCity.TrimStart();
			data.strBusinessCity = data.strBusinessCity.TrimEnd();
			// The state is copied as stored, with no cleaning.
			data.strBusinessState = adr.state;
			// The ZIP is cleaned to digits: "12345-6789" becomes "123456789", then is cut to
			// "12345". A value that fails the numeric check is blanked before the length test, so
			// it stays "".
			data.strBusinessZipCode = adr.zip;
			data.strBusinessZipCode = data.strBusinessZipCode.Replace("-", "");
			data.strBusinessZipCode = data.strBusinessZipCode.Replace(" ", "");
			if (!TextHelper.IsValidNumeric(data.strBusinessZipCode))
				data.strBusinessZipCode = "";
			if (data.strBusinessZipCode.Length > 5)
			{
				SuperString s2 = new SuperString(data.strBusinessZipCode);
				data.strBusinessZipCode = s2.Left(5);
			}

			XMLutil com = new XMLutil();



			// Substituting "" for a null email lets the later ToString call on this field run
			// without a null reference.
			if (pr.signerEmail != null)
				data.strSignerEmailAddress = pr.signerEmail;
			else
				data.strSignerEmailAddress = "";
			data.strBusinessEIN = comp.FederalId;
			data.strBusinessEIN = data.strBusinessEIN.Replace("-", "");
			data.strBusinessEIN = data.strBusinessEIN.Replace(" ", "");



			data.strBusinessAddressChange = "0";



			data.strPreparerName = "JANE A SAMPLE";
			data.strPreparerSSN = "PREPARER_SSN";
			data.strPreparerPhone = "5555550100";
			data.strPreparerEmailAddress = "preparer@sample-payroll.example";
			data.strSelfEmployed = "1";

			// pr.signerPhone must not be null, because Replace is called on it. "(555) 010-0100"
			// becomes "5550100100".
			data.strSignerName = pr.signerName;
			data.strSignerTitle = pr.signerTitle;
			data.strSignerSignature = pr.signerSignature;
			data.strSignerPhone = pr.signerPhone;
			data.strSignerPhone = data.strSignerPhone.Replace("(", "");
			data.strSignerPhone = data.strSignerPhone.Replace(")", "");
			data.strSignerPhone = data.strSignerPhone.Replace("-", "");
			data.strSignerPhone = data.strSignerPhone.Replace(" ", "");
			data.strSignerPhone = data.strSignerPhone.Replace(" ", "");
			data.strSignerEmailAddress = data.strSignerEmailAddress.ToString();
			// The signing date is the day the record is built, not a stored value.
			data.strSignerDateSigned = System.DateTime.Now.ToString("yyyyMMdd");
			data.strAuthorizeThirdParty = "1";
			data.strDesigneeName = pr.designeeName;
			data.strDesigneePhone = pr.designeePhone;
			data.strDPIN = pr.DPIN;

			string strFieldValue;
			decimal value;

			strFieldValue = "";
			// The worksheet field names do not match the data they fill: Quarter1 gives the
			// single-state code, Quarter2 the multi-state flag, Quarter3 the credit reduction flag
			// and Quarter4 the total wages. Only this first field passes through
			// getIniStringValue.
			strFieldValue = XmlHelper.get940Field(cmppath, "Quarter1", 1);
			strFieldValue = TextHelper.getIniStringValue(strFieldValue);
			if (strFieldValue.Length.Equals(0))
				strFieldValue = "";
			data.strSingleStateCode = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "Quarter2", 1);
			// Flag pattern used throughout: "0" becomes "", "1" stays "1", and any other text
			// passes through unchanged. createXML tests these flags against "1" only.
			if (strFieldValue == "0")
				strFieldValue = "";
			else if (strFieldValue == "1")
				strFieldValue = "1";
			data.strMultiStateContribution = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "Quarter3", 1);
			if (strFieldValue == "0")
				strFieldValue = "";
			else if (strFieldValue == "1")
				strFieldValue = "1";
			data.strCreditReduction = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "Quarter4", 1);
			// Amount pattern used throughout: a blank becomes "0", then Convert.ToDecimal parses
			// it with the current culture and throws on non-numeric text. The "#" format rounds to
			// a whole number with no decimals, so "1234.56" gives "1235" and zero gives "".
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strTotalWages = strFieldValue.ToString();

			strFieldValue = "";
			value = 0.0M;
			strFieldValue = XmlHelper.get940Field(cmppath, "Quarter5", 1);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strExemptWagesAmt = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "FedWorkSite1", 1);
			if (strFieldValue == "0")
				strFieldValue = "";
			else if (strFieldValue == "1")
				strFieldValue = "1";
			data.strFringeBenefits = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "FedWorkSite2", 1);
			if (strFieldValue == "0")
				strFieldValue = "";
			else if (strFieldValue == "1")
				strFieldValue = "1";
			data.strRetirementPension = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "FedWorkSite3", 1);
			if (strFieldValue == "0")
				strFieldValue = "";
			else if (strFieldValue == "1")
				strFieldValue = "1";
			data.strGroupTermLifeIns = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "FedWorkSite4", 1);
			if (strFieldValue == "0")
				strFieldValue = "";
			else if (strFieldValue == "1")
				strFieldValue = "1";
			data.strDependentCare = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "FedWorkSite5", 1);
			if (strFieldValue == "0")
				strFieldValue = "";
			else if (strFieldValue == "1")
				strFieldValue = "1";
			data.strOtherExemption = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "WagesOverLimit1", 1);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strWagesOverLimitAmt = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "TotalofAllExemptWages1", 1);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strTotalExemptWagesAmt = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "TotalTaxableWages1", 1);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strTotalTaxableWagesAmt = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "FUTATaxbeforeAdjustments1", 1);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			// Unlike the other amounts, this one keeps two decimals and shows zero as "0.00"; "42"
			// gives "42.00".
			strFieldValue = value.ToString("0.00");
			data.strFUTATaxBeforeAdjustmentsAmt = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "FUTAWages1", 1);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strAdjustmentAmt = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "FUTATax1", 1);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strFUTAAdjustmentAmt = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "Adjustments", 1);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strCreditReductionAmt = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "Adjustments1", 1);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strFUTATaxAfterAdjustments = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "Adjustments11", 1);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strTotalTaxDepositedAmt = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "Adjustments12", 1);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strBalanceDue = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "Adjustments13", 1);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strOverpaymentAmt = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "Adjustments13_check", 1);
			if (strFieldValue == "0")
				strFieldValue = "";
			else if (strFieldValue == "1")
				strFieldValue = "1";
			data.strApplyToNextReturn = strFieldValue.ToString();

			strFieldValue = "";
			strFieldValue = XmlHelper.get940Field(cmppath, "Adjustments13_check2", 1);
			if (strFieldValue == "0")
				strFieldValue = "";
			else if (strFieldValue == "1")
				strFieldValue = "1";
			data.strRefund = strFieldValue.ToString();

			strFieldValue = "";
			// Routing and account numbers are kept as text, without conversion to a number, so
			// leading zeros are preserved.
			strFieldValue = XmlHelper.get940Field(cmppath, "RoutingTransitNumber", 1);
			if (strFieldValue == "")
				strFieldValue = "";
			data.routing_number = strFieldValue.ToString();

			strFieldValue = "";
			value = 0.0M;
			strFieldValue = XmlHelper.get940Field(cmppath, "BankAccountNumber", 1);
			if (strFieldValue == "")
				strFieldValue = "";
			data.account_number = strFieldValue.ToString();

			strFieldValue = "";
			value = 0.0M;
			// The quarterly liability fields and TotalLiability are read with 2 as the third
			// argument, where the fields above use 1; they are then formatted like the other
			// whole-number amounts.
			strFieldValue = XmlHelper.get940Field(cmppath, "MonthendDepositLiabilityQuarter1", 2);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strQuarter1LiabilityAmt = strFieldValue.ToString();

			strFieldValue = "";
			value = 0.0M;
			strFieldValue = XmlHelper.get940Field(cmppath, "MonthendDepositLiabilityQuarter2", 2);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strQuarter2LiabilityAmt = strFieldValue.ToString();

			strFieldValue = "";
			value = 0.0M;
			strFieldValue = XmlHelper.get940Field(cmppath, "MonthendDepositLiabilityQuarter3", 2);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strQuarter3LiabilityAmt = strFieldValue.ToString();

			strFieldValue = "";
			value = 0.0M;
			strFieldValue = XmlHelper.get940Field(cmppath, "MonthendDepositLiabilityQuarter4", 2);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strQuarter4LiabilityAmt = strFieldValue.ToString();

			strFieldValue = "";
			value = 0.0M;
			strFieldValue = XmlHelper.get940Field(cmppath, "TotalLiability", 2);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strTotalYearLiabilityAmt = strFieldValue.ToString();

			strFieldValue = "";
			value = 0.0M;

			ScheduleA940 tempA = new ScheduleA940();

			StringUtilities stf = new StringUtilities();

			decimal dTotalCreditReductionWages = 0.0M;

			// For each state code a Row3 entry is fetched, and it is recorded only when its
			// FUTAStateCd matches that code. The state code is always added, while wages and
			// credit amount are real only for credit reduction states and "0" otherwise, so index
			// i refers to one state in all three lists. Example: rows for CA and NY where only CA
			// is a reduction state give codes [CA, NY], wages [CA wages, "0"], and only CA's wages
			// go into the total.
			states940.ForEach(delegate (String ste)
			{
				tempA = XmlHelper.get940ScheduleA(cmppath, "Row3", 3, ste.ToString());
				if (tempA.FUTAStateCd == ste.ToString())
				{
					data.CreditReductionStateCode.Add(tempA.FUTAStateCd);
					if (TextHelper.checkCreditReductionState(tempA.FUTAStateCd))
					{
						data.CreditReductionWagesAmt.Add(tempA.TotalTaxableFUTAWagesAmt);
						data.CreditReductionAmt.Add(tempA.CreditReductionAmt);
						// TotalTaxableFUTAWagesAmt must parse as a decimal, otherwise the whole
						// company build throws here.
						dTotalCreditReductionWages += Convert.ToDecimal(tempA.TotalTaxableFUTAWagesAmt);
					}
					else
					{
						data.CreditReductionWagesAmt.Add("0");
						data.CreditReductionAmt.Add("0");
					}
				}
			});

			strFieldValue = "";
			// The total credit reduction amount comes from the worksheet's Table field, not from
			// the per-state amounts. The wage total below is the sum built in the loop above.
			strFieldValue = XmlHelper.get940Field(cmppath, "Table", 3);
			if (strFieldValue == "")
				strFieldValue = "0";
			value = Convert.ToDecimal(strFieldValue);
			strFieldValue = value.ToString("#");
			data.strTotalCreditReductionAmt = strFieldValue.ToString();

			strFieldValue = "";
			value = 0.0M;
			// A total of zero formats as "", since the "#" format drops a zero value.
			strFieldValue = dTotalCreditReductionWages.ToString("#");
			data.strTotalCreditReductionWages = strFieldValue.ToString();

			strFieldValue = "";
			value = 0.0M;






			data._2020IpAddress = "";

			using (System.Net.WebClient wc = new System.Net.WebClient())
			{
				//Get IP from external public service
				string externalip = wc.DownloadString("https://ipecho.net/plain").Trim();
				System.Net.IPAddress parsedIp;
				if ((externalip == null) || (externalip == "") || !System.Net.IPAddress.TryParse(externalip, out parsedIp))
				{
					data._2020IpAddress = "127.0.0.1";
				}
				else
				{
					// Stores the parsed address in its standard text form instead of the raw
					// reply.
					data._2020IpAddress = parsedIp.ToString();
				}
			}
			return data;
		}
	}
}
