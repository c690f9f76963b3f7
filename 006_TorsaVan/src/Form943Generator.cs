/*
 * Builds one Form943Data record per company ID for a given tax year and also returns the Schedule
 * A rows it gathers along the way. createXML stores the year and resets the run state, then hands
 * each ID to a nested EmployeeBatch callback. That callback calls createEmployerFile, which
 * combines business, address and preparer details with fields read one by one from the company's
 * 943 XML file. Each value is normalized, and the caller's public IP address, fetched over the
 * network, is added to the record. Records come back in the same order as the IDs. Schedule A rows
 * from companies whose semiweekly indicator matches are collected in a shared list returned
 * through the ref parameter.
 */
namespace TorsaVan
{
    using StringResources;
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Net;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// All run state lives in instance fields that createXML resets, so two overlapping createXML
    /// calls on one instance would overwrite each other's year, counter and Schedule A list.
    /// </summary>
    internal class Form943Generator
    {
        /// <summary>
        /// Set by createXML before any company is processed and read by createEmployerFile to find
        /// the 943 XML file, so it must hold the run's year before createEmployerFile is reached.
        /// </summary>
        public string strTaxYear;
        /// <summary>
        /// ProcessEmployee raises this to 1 just before each createEmployerFile call and puts it
        /// back to 0 right after, so with the shown callers every record's strDocumentCount is "1".
        /// </summary>
        private int documentCount;
        /// <summary>
        /// createXML replaces this with a new list on every call, so a list handed out by an
        /// earlier run through the ref parameter is not appended to by a later run.
        /// </summary>
        private List<_943ScheduleA> m_scheduleAdataList = new List<_943ScheduleA>();

        /// <summary>
        /// Processes lstEmpList in order and returns one record per entry, including one per
        /// repeated ID. An empty list gives an empty result and an empty Schedule A list. strQtr
        /// and strTransmitterID are accepted but are not read by the shown body. If any company
        /// throws, the exception leaves this method before the ref parameter is assigned, so the
        /// caller gets no partial results.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public List<Form943Data> createXML(string strQtr, string strYear, string strTransmitterID, List<string> lstEmpList, PreparerInfo pr, ref List<_943ScheduleA> scheduleAdataList)
        {
            // The batch object carries the preparer details and result list into the ForEach
            // callback; Owner lets the nested class reach this generator's private counter and
            // createEmployerFile.
            EmployeeBatch batch = new EmployeeBatch();
            batch.Owner = this;
            batch.PreparerInfo = pr;
            // The year, counter and Schedule A list must be reset before the ForEach below,
            // because createEmployerFile reads strTaxYear and appends to m_scheduleAdataList.
            this.strTaxYear = strYear;
            this.documentCount = 0;
            this.m_scheduleAdataList = new List<_943ScheduleA>();
            // This initial record is only a placeholder; ProcessEmployee replaces it with each
            // company's record, and it is never added to datalist.
            batch.data = new Form943Data();
            batch.datalist = new List<Form943Data>();
            // List.ForEach calls ProcessEmployee once per ID, one after another in list order. The
            // first exception from any company stops the loop at that ID.
            lstEmpList.ForEach(new Action<string>(batch.ProcessEmployee));
            // The out list is the generator's own field, emptied at the start of each call; every
            // company whose semiweekly indicator matches adds its rows to it.
            scheduleAdataList = this.m_scheduleAdataList;
            // The returned list holds one record per ID, in input order.
            return batch.datalist;
        }

        /// <summary>
        /// Gets the record for one company. The setup file, business info, address info and
        /// preparer object supply the header fields. Every other field is read from the company's
        /// 943 XML file by key and section number, then cleaned or defaulted. The method appends
        /// this company's Schedule A rows to the generator's shared list when the semiweekly
        /// indicator matches. Last, it makes a network request for the IP address. Conversion
        /// errors, a failing download, and null business or address strings are not caught here and
        /// leave through ProcessEmployee.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private Form943Data createEmployerFile(string strCompId, PreparerInfo pr)
        {
            Form943Data formData = new Form943Data();
            StringUtilities stringUtilities = new StringUtilities();
            DataUtilities dataUtilities = new DataUtilities();
            XMLutil util = new XMLutil();
            formData.strCompanyId = strCompId;
            string setupValue = "";
            string companyPath = "";
            // The company folder comes from PublicVariables. The XML file name is built from that
            // folder and the run's tax year, and the setup file is a fixed name inside the same
            // folder.
            companyPath = new PublicVariables(strCompId).GetCompanyPath();
            string xmlFile = stringUtilities.getXML943File(companyPath, this.strTaxYear);
            string setupFile = companyPath + StringLookup.GetString(23710);
            // The setup field is read only when the 943 XML file exists. Otherwise setupValue
            // stays empty, and the name-control choice further down is made by comparing that
            // empty value.
            if (File.Exists(xmlFile))
            {
                setupValue = util.getPRSetupField(setupFile, StringLookup.GetString(23742), 2);
            }
            BusinessInfo businessInfo = new BusinessInfo();
            businessInfo = dataUtilities.getBusinessInfo(strCompId);
            // Stored as text at call time; through ProcessEmployee the counter is 1 here.
            formData.strDocumentCount = this.documentCount.ToString();
            // Both content location and EIN start from FederalId and each has two lookup strings
            // removed, so they differ only if their lookup strings differ.
            formData.strContentLocation = businessInfo.FederalId;
            formData.strContentLocation = formData.strContentLocation.Replace(StringLookup.GetString(23760), "");
            formData.strContentLocation = formData.strContentLocation.Replace(StringLookup.GetString(23766), "");
            // The three document IDs and the postmark prefix are formatted from separate
            // DateTime.Now reads, so IDs can differ by a clock tick within one record. They repeat
            // for records built in the same formatted instant.
            formData.ReturnHeader94xstrDocumentId = DateTime.Now.ToString(StringLookup.GetString(23772));
            formData.IRS943strDocumentId = DateTime.Now.ToString(StringLookup.GetString(23800)) + StringLookup.GetString(23828);
            formData.IRSScheduleAstrDocumentId = DateTime.Now.ToString(StringLookup.GetString(23834)) + StringLookup.GetString(23862);
            // The postmark's suffix comes from a DateTimeOffset built entirely from constants, so
            // that part is the same on every run whatever the current clock or time zone.
            formData.strElectronicPostmark = DateTime.Now.ToString(StringLookup.GetString(23868)) + new DateTimeOffset(2008, 5, 1, 6, 30, 0, new TimeSpan(5, 0, 0)).ToString(StringLookup.GetString(23910));
            formData.strBusinessName1 = businessInfo.BusinessName;
            formData.strBusinessName1 = formData.strBusinessName1.Replace(StringLookup.GetString(23918), "");
            formData.strBusinessName1 = formData.strBusinessName1.Replace(StringLookup.GetString(23924), "");
            formData.strBusinessName1 = formData.strBusinessName1.Replace(StringLookup.GetString(23930), "");
            formData.strBusinessName1 = formData.strBusinessName1.Replace(StringLookup.GetString(23936), StringLookup.GetString(23944));
            formData.strBusinessName2 = "";
            // The setup value decides whether the four-character name control comes from the
            // owner's name or from the business name. An empty owner name gives an empty control.
            if (setupValue == StringLookup.GetString(23950))
            {
                if (businessInfo.OwnerName != "")
                {
                    string ownerName = businessInfo.OwnerName;
                    ownerName = ownerName.Trim();
                    ownerName = ownerName.Replace(StringLookup.GetString(23994), "");
                    ownerName = ownerName.Replace(StringLookup.GetString(24000), "");
                    ownerName = ownerName.Replace(StringLookup.GetString(24006), "");
                    ownerName = ownerName.Replace(StringLookup.GetString(24012), "");
                    ownerName = ownerName.Replace(StringLookup.GetString(24018), "");
                    // Characters are removed after Trim. For example, "  Acme Farms" trims to
                    // "Acme Farms" and, if none of the removed strings occur in it, Left(4) yields
                    // "Acme".
                    SuperString ownerString = new SuperString(ownerName);
                    formData.strBusinessNameControl = ownerString.Left(4);
                }
                else
                {
                    formData.strBusinessNameControl = "";
                }
            }
            else
            {
                // Same method as the owner branch, but with three removals and a separate set of
                // lookup strings; the name is not upper-cased anywhere in this method.
                string businessName = businessInfo.BusinessName;
                businessName = businessName.Trim();
                businessName = businessName.Replace(StringLookup.GetString(24062), "");
                businessName = businessName.Replace(StringLookup.GetString(24068), "");
                businessName = businessName.Replace(StringLookup.GetString(24074), "");
                SuperString businessString = new SuperString(businessName);
                formData.strBusinessNameControl = businessString.Left(4);
            }
            AddressInfo addressInfo = new AddressInfo();
            // Address details come from the address record that the business info points to,
            // looked up for this company.
            addressInfo = dataUtilities.getAdrressInfo(businessInfo.idAddressInfo, strCompId);
            formData.strBusinessAddressLine1 = addressInfo.address1;
            formData.strBusinessAddressLine1 = formData.strBusinessAddressLine1.Replace(StringLookup.GetString(24080), "");
            formData.strBusinessAddressLine1 = formData.strBusinessAddressLine1.Replace(StringLookup.GetString(24086), "");
            formData.strBusinessAddressLine1 = formData.strBusinessAddressLine1.Replace(StringLookup.GetString(24092), "");
            formData.strBusinessAddressLine1 = formData.strBusinessAddressLine1.Replace(StringLookup.GetString(24098), StringLookup.GetString(24106));
            formData.strBusinessAddressLine2 = addressInfo.address2;
            formData.strBusinessAddressLine2 = formData.strBusinessAddressLine2.Replace(StringLookup.GetString(24112), "");
            formData.strBusinessCity = addressInfo.city;
            formData.strBusinessCity = formData.strBusinessCity.Replace(StringLookup.GetString(24118), "");
            formData.strBusinessState = addressInfo.state;
            formData.strBusinessZipCode = addressInfo.zip;
            // Lookup strings are removed from the zip first. If what is left fails IsValidNumeric,
            // it becomes empty. If it is still longer than five characters, only the first five
            // are kept: "123456789" becomes "12345".
            formData.strBusinessZipCode = formData.strBusinessZipCode.Replace(StringLookup.GetString(24124), "");
            formData.strBusinessZipCode = formData.strBusinessZipCode.Replace(StringLookup.GetString(24130), "");
            if (!stringUtilities.IsValidNumeric(formData.strBusinessZipCode))
            {
                formData.strBusinessZipCode = "";
            }
            if (formData.strBusinessZipCode.Length > 5)
            {
                SuperString zipString = new SuperString(formData.strBusinessZipCode);
                formData.strBusinessZipCode = zipString.Left(5);
            }
            // A null signer e-mail becomes an empty string so later string calls on it do not meet
            // a null.
            if (pr.signerEmail != null)
            {
                formData.strSignerEmailAddress = pr.signerEmail;
            }
            else
            {
                formData.strSignerEmailAddress = "";
            }
            formData.strBusinessEIN = businessInfo.FederalId;
            formData.strBusinessEIN = formData.strBusinessEIN.Replace(StringLookup.GetString(24136), "");
            formData.strBusinessEIN = formData.strBusinessEIN.Replace(StringLookup.GetString(24142), "");
            // Name, title and signature are copied as given. Only the phone has three lookup
            // strings removed.
            formData.strSignerName = pr.signerName;
            formData.strSignerTitle = pr.signerTitle;
            formData.strSignerSignature = pr.signerSignature;
            formData.strSignerPhone = pr.signerPhone;
            formData.strSignerPhone = formData.strSignerPhone.Replace(StringLookup.GetString(24148), "");
            formData.strSignerPhone = formData.strSignerPhone.Replace(StringLookup.GetString(24154), "");
            formData.strSignerPhone = formData.strSignerPhone.Replace(StringLookup.GetString(24160), "");
            formData.strSignerEmailAddress = formData.strSignerEmailAddress.ToString();
            formData.strSignerDateSigned = DateTime.Now.ToString(StringLookup.GetString(24166));
            // The third-party authorization indicator is a fixed lookup value whatever the
            // designee fields hold.
            formData.strAuthorizeThirdParty = StringLookup.GetString(24190);
            formData.strDesigneeName = pr.designeeName;
            formData.strDesigneePhone = pr.designeePhone;
            formData.strDPIN = pr.DPIN;
            string fieldValue = "";
            decimal amount = 0M;
            // Each indicator field uses the same mapping. A value equal to the first lookup string
            // becomes empty, a value equal to the second is replaced by a third lookup string, and
            // any other value, empty included, passes through unchanged.
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24196), 1, "", "");
            if (fieldValue == StringLookup.GetString(24232))
            {
                fieldValue = "";
            }
            else if (fieldValue == StringLookup.GetString(24238))
            {
                fieldValue = StringLookup.GetString(24244);
            }
            formData.PriorAddressInd = fieldValue.ToString();
            fieldValue = "";
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24250), 1, "", "");
            if (fieldValue == StringLookup.GetString(24284))
            {
                fieldValue = "";
            }
            else if (fieldValue == StringLookup.GetString(24290))
            {
                fieldValue = StringLookup.GetString(24296);
            }
            formData.FutureFilingNotRequiredInd = fieldValue.ToString();
            fieldValue = "";
            // The employee count goes through int.Parse, so leading zeros are dropped: "007"
            // becomes 7 and is written as "7". Text with a fraction or beyond int range throws,
            // and an empty field is treated as "0".
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24302), 1, "", "");
            if (fieldValue == "")
            {
                fieldValue = "0";
            }
            amount = int.Parse(fieldValue);
            fieldValue = amount.ToString();
            formData.EmployeeCnt = fieldValue.ToString();
            fieldValue = "";
            amount = 0M;
            // Every money field follows this pattern. An empty value is replaced by a default
            // lookup string, Convert.ToDecimal parses the text with the current culture, and the
            // amount is rewritten with a lookup format. Non-numeric text throws FormatException
            // and ends the run.
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24318), 1, "", "");
            if (fieldValue == "")
            {
                fieldValue = StringLookup.GetString(24334);
            }
            amount = Convert.ToDecimal(fieldValue);
            fieldValue = amount.ToString(StringLookup.GetString(24346));
            formData.SocialSecurityTaxCashWagesAmt = fieldValue.ToString();
            fieldValue = "";
            amount = 0M;
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24354), 1, "", "");
            if (fieldValue == "")
            {
                fieldValue = StringLookup.GetString(24370);
            }
            amount = Convert.ToDecimal(fieldValue);
            fieldValue = amount.ToString(StringLookup.GetString(24382));
            formData.SocialSecurityTaxAmt = fieldValue.ToString();
            fieldValue = "";
            amount = 0M;
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24390), 1, "", "");
            if (fieldValue == "")
            {
                fieldValue = StringLookup.GetString(24406);
            }
            amount = Convert.ToDecimal(fieldValue);
            fieldValue = amount.ToString(StringLookup.GetString(24418));
            formData.MedicareTaxCashWagesAmt = fieldValue.ToString();
            fieldValue = "";
            amount = 0M;
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24426), 1, "", "");
            if (fieldValue == "")
            {
                fieldValue = StringLookup.GetString(24442);
            }
            amount = Convert.ToDecimal(fieldValue);
            fieldValue = amount.ToString(StringLookup.GetString(24454));
            formData.MedicareTaxWithheldAmt = fieldValue.ToString();
            fieldValue = "";
            amount = 0M;
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24462), 1, "", "");
            if (fieldValue == "")
            {
                fieldValue = StringLookup.GetString(24478);
            }
            amount = Convert.ToDecimal(fieldValue);
            fieldValue = amount.ToString(StringLookup.GetString(24490));
            formData.TotMedcrTaxCashWagesAddnlWhAmt = fieldValue.ToString();
            fieldValue = "";
            amount = 0M;
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24498), 1, "", "");
            if (fieldValue == "")
            {
                fieldValue = StringLookup.GetString(24514);
            }
            amount = Convert.ToDecimal(fieldValue);
            fieldValue = amount.ToString(StringLookup.GetString(24526));
            formData.AddnlMedicareTaxWithholdingAmt = fieldValue.ToString();
            fieldValue = "";
            amount = 0M;
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24534), 1, "", "");
            if (fieldValue == "")
            {
                fieldValue = StringLookup.GetString(24550);
            }
            amount = Convert.ToDecimal(fieldValue);
            fieldValue = amount.ToString(StringLookup.GetString(24562));
            formData.FederalIncomeTaxWithheldAmt = fieldValue.ToString();
            fieldValue = "";
            amount = 0M;
            // The totals, deposit, balance and overpayment amounts are read straight from the file
            // like the other amounts; none are computed from the fields above.
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24570), 1, "", "");
            if (fieldValue == "")
            {
                fieldValue = StringLookup.GetString(24586);
            }
            amount = Convert.ToDecimal(fieldValue);
            fieldValue = amount.ToString(StringLookup.GetString(24598));
            formData.TotalTaxBeforeAdjustmentAmt = fieldValue.ToString();
            fieldValue = "";
            amount = 0M;
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24606), 1, "", "");
            if (fieldValue == "")
            {
                fieldValue = StringLookup.GetString(24624);
            }
            amount = Convert.ToDecimal(fieldValue);
            fieldValue = amount.ToString(StringLookup.GetString(24636));
            formData.CurrentYearAdjustmentAmt = fieldValue.ToString();
            fieldValue = "";
            amount = 0M;
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24644), 1, "", "");
            if (fieldValue == "")
            {
                fieldValue = StringLookup.GetString(24662);
            }
            amount = Convert.ToDecimal(fieldValue);
            fieldValue = amount.ToString(StringLookup.GetString(24674));
            formData.TotalTaxAfterAdjustmentAmt = fieldValue.ToString();
            fieldValue = "";
            amount = 0M;
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24682), 1, "", "");
            if (fieldValue == "")
            {
                fieldValue = StringLookup.GetString(24700);
            }
            amount = Convert.ToDecimal(fieldValue);
            fieldValue = amount.ToString(StringLookup.GetString(24712));
            formData.PayrollTaxCreditAmt = fieldValue.ToString();
            fieldValue = "";
            amount = 0M;
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24720), 1, "", "");
            if (fieldValue == "")
            {
                fieldValue = StringLookup.GetString(24738);
            }
            amount = Convert.ToDecimal(fieldValue);
            fieldValue = amount.ToString(StringLookup.GetString(24750));
            formData.TotalTaxAmt = fieldValue.ToString();
            fieldValue = "";
            amount = 0M;
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24758), 1, "", "");
            if (fieldValue == "")
            {
                fieldValue = StringLookup.GetString(24776);
            }
            amount = Convert.ToDecimal(fieldValue);
            fieldValue = amount.ToString(StringLookup.GetString(24788));
            formData.TotalTaxDepositAmt = fieldValue.ToString();
            fieldValue = "";
            amount = 0M;
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24796), 1, "", "");
            if (fieldValue == "")
            {
                fieldValue = StringLookup.GetString(24814);
            }
            amount = Convert.ToDecimal(fieldValue);
            fieldValue = amount.ToString(StringLookup.GetString(24826));
            formData.BalanceDueAmt = fieldValue.ToString();
            fieldValue = "";
            amount = 0M;
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24834), 1, "", "");
            if (fieldValue == "")
            {
                fieldValue = StringLookup.GetString(24854);
            }
            amount = Convert.ToDecimal(fieldValue);
            fieldValue = amount.ToString(StringLookup.GetString(24866));
            formData.OverpaidAmt = fieldValue.ToString();
            fieldValue = "";
            amount = 0M;
            // The two overpayment choices use the indicator mapping but store fieldValue directly,
            // without the ToString call the other indicators use.
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24874), 1, "", "");
            if (fieldValue == StringLookup.GetString(24898))
            {
                fieldValue = "";
            }
            else if (fieldValue == StringLookup.GetString(24904))
            {
                fieldValue = StringLookup.GetString(24910);
            }
            formData.ApplyOverpaymentNextReturnInd = fieldValue;
            fieldValue = "";
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24916), 1, "", "");
            if (fieldValue == StringLookup.GetString(24940))
            {
                fieldValue = "";
            }
            else if (fieldValue == StringLookup.GetString(24946))
            {
                fieldValue = StringLookup.GetString(24952);
            }
            formData.RefundOverpaymentInd = fieldValue;
            fieldValue = "";
            // Routing and account numbers are copied exactly as read, with no default, cleaning or
            // digit check, so an empty field stays empty.
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24958), 1, "", "");
            formData.RoutingTransitNum = fieldValue.ToString();
            fieldValue = "";
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(24978), 1, "", "");
            if (fieldValue == StringLookup.GetString(25002))
            {
                fieldValue = "";
            }
            else if (fieldValue == StringLookup.GetString(25008))
            {
                fieldValue = StringLookup.GetString(25014);
            }
            formData.CheckingAccountInd = fieldValue.ToString();
            fieldValue = "";
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25020), 1, "", "");
            if (fieldValue == StringLookup.GetString(25044))
            {
                fieldValue = "";
            }
            else if (fieldValue == StringLookup.GetString(25050))
            {
                fieldValue = StringLookup.GetString(25056);
            }
            formData.SavingsAccountInd = fieldValue.ToString();
            fieldValue = "";
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25062), 1, "", "");
            formData.DepositorAccountNum = fieldValue.ToString();
            fieldValue = "";
            // Both depositor indicators are read from section 2, while the earlier fields use
            // section 1.
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25082), 2, "", "");
            if (fieldValue == StringLookup.GetString(25124))
            {
                fieldValue = "";
            }
            else if (fieldValue == StringLookup.GetString(25130))
            {
                fieldValue = StringLookup.GetString(25136);
            }
            formData.SemiweeklyScheduleDepositorInd = fieldValue;
            fieldValue = "";
            fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25142), 2, "", "");
            if (fieldValue == StringLookup.GetString(25178))
            {
                fieldValue = "";
            }
            else if (fieldValue == StringLookup.GetString(25184))
            {
                fieldValue = StringLookup.GetString(25190);
            }
            formData.MonthlyScheduleDepositorInd = fieldValue;
            fieldValue = "";
            // Only in the semiweekly case are Schedule A rows taken from section 3, stored on the
            // record and added to the generator's shared list. The twelve monthly amounts and the
            // yearly total are also read from section 3 here.
            if (formData.SemiweeklyScheduleDepositorInd == StringLookup.GetString(25196))
            {
                formData.scheduleA = util.get943ScheduleA(xmlFile, StringLookup.GetString(25202), 3);
                // The shared list keeps rows from every matching company in processing order, with
                // no company ID added, so rows can be told apart only by what get943ScheduleA puts
                // in them.
                this.m_scheduleAdataList.AddRange(formData.scheduleA);
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25212), 3, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25228);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25240));
                formData.TaxLiabilityAmtJan = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25248), 3, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25264);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25276));
                formData.TaxLiabilityAmtFeb = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25284), 3, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25300);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25312));
                formData.TaxLiabilityAmtMar = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25320), 3, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25336);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25348));
                formData.TaxLiabilityAmtApr = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25356), 3, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25372);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25384));
                formData.TaxLiabilityAmtMay = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25392), 3, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25408);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25420));
                formData.TaxLiabilityAmtJun = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25428), 3, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25444);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25456));
                formData.TaxLiabilityAmtJul = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25464), 3, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25480);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25492));
                formData.TaxLiabilityAmtAug = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25500), 3, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25516);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25528));
                formData.TaxLiabilityAmtSep = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25536), 3, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25554);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25566));
                formData.TaxLiabilityAmtOct = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25574), 3, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25592);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25604));
                formData.TaxLiabilityAmtNov = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25612), 3, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25630);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25642));
                formData.TaxLiabilityAmtDec = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                // The yearly total is read from the file, not summed from the twelve monthly
                // amounts above.
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25650), 3, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25670);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25682));
                formData.TotalTaxLiabilityForYearAmt = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
            }
            // The monthly depositor case reads the same month fields from section 2. The two
            // checks are independent, so if both indicators match, these values overwrite the
            // semiweekly ones while the Schedule A rows stay in place.
            if (formData.MonthlyScheduleDepositorInd == StringLookup.GetString(25690))
            {
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25696), 2, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25716);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25728));
                formData.TaxLiabilityAmtJan = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25736), 2, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25756);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25768));
                formData.TaxLiabilityAmtFeb = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25776), 2, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25796);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25808));
                formData.TaxLiabilityAmtMar = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25816), 2, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25836);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25848));
                formData.TaxLiabilityAmtApr = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25856), 2, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25876);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25888));
                formData.TaxLiabilityAmtMay = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25896), 2, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25916);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25928));
                formData.TaxLiabilityAmtJun = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25936), 2, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25956);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(25968));
                formData.TaxLiabilityAmtJul = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(25976), 2, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(25996);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(26008));
                formData.TaxLiabilityAmtAug = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(26016), 2, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(26036);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(26048));
                formData.TaxLiabilityAmtSep = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(26056), 2, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(26076);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(26088));
                formData.TaxLiabilityAmtOct = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(26096), 2, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(26116);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(26128));
                formData.TaxLiabilityAmtNov = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(26136), 2, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(26156);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(26168));
                formData.TaxLiabilityAmtDec = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
                fieldValue = util.get943Field(xmlFile, StringLookup.GetString(26176), 2, "", "");
                if (fieldValue == "")
                {
                    fieldValue = StringLookup.GetString(26196);
                }
                amount = Convert.ToDecimal(fieldValue);
                fieldValue = amount.ToString(StringLookup.GetString(26208));
                formData.TotalTaxLiabilityForYearAmt = fieldValue.ToString();
                fieldValue = "";
                amount = 0M;
            }
            // The IP address is cleared first, then filled from a web request made once for each
            // company, so a run with N companies makes N requests.
            formData._2020IpAddress = "";
            WebClient client = new WebClient();
            // DownloadString blocks until the response arrives and throws WebException on failure;
            // nothing here catches it, so one failed request ends the whole createXML run.
            string ipAddress = client.DownloadString(StringLookup.GetString(26216));
            ipAddress = ipAddress.Trim();
            // If the trimmed response is empty, a fixed lookup value is stored in place of an
            // address.
            if ((ipAddress == null) || (ipAddress == ""))
            {
                formData._2020IpAddress = StringLookup.GetString(26262);
                return formData;
            }
            formData._2020IpAddress = ipAddress;
            return formData;
        }

        /// <summary>
        /// Holds the state that the ForEach callback needs, since List.ForEach passes only the ID.
        /// Being nested, it can use the generator's private members through Owner.
        /// </summary>
        private sealed class EmployeeBatch
        {
            public Form943Generator Owner;
            /// <summary>
            /// Holds the record most recently built; each call replaces it, so after the loop it
            /// refers to the last company's record, which is also the last item in datalist.
            /// </summary>
            public Form943Data data;
            public PreparerInfo PreparerInfo;
            public List<Form943Data> datalist;

            /// <summary>
            /// Handles one company ID: it sets the shared counter, builds the record, adds it to
            /// datalist and resets the counter. If createEmployerFile throws, nothing is added and
            /// the counter stays at 1.
            /// </summary>
            internal void ProcessEmployee(string emp)
            {
                this.Owner.documentCount++;
                this.data = this.Owner.createEmployerFile(emp.ToString(), this.PreparerInfo);
                this.datalist.Add(this.data);
                // The reset happens after each company, so the next call starts from 0 and is
                // raised to 1 again instead of counting up.
                this.Owner.documentCount = 0;
            }
        }
    }
}
