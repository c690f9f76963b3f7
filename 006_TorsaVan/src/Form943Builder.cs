/*
 * Builds one Form943Data return per company id. It gathers business, address and signer details,
 * then reads the year's return fields from each company's 943 XML file. createXML sets the tax
 * year and resets the shared Schedule A list, then calls createEmployerFile once per id in list
 * order; createEmployerFile relies on that year to find each file. Text fields are cleaned by
 * substring removals, amounts are parsed to decimal and reformatted, and coded answers are mapped
 * to an empty string or a marked value. Semiweekly companies also contribute Schedule A rows,
 * which collect across companies and are handed back through a ref parameter.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace TorsaVan
{
    /// <summary>
    /// Keeps per-call state in instance fields, so two createXML calls running at the same time on
    /// one instance would share and reset the same fields.
    /// </summary>
    class Form943Builder
    {
        /// <summary>
        /// Set at the start of createXML and read by createEmployerFile to find each company's 943
        /// file for that year. It is public and keeps its value after the call returns.
        /// </summary>
        public string strTaxYear;
        /// <summary>
        /// Counter copied into each return's strDocumentCount. createXML raises it to 1 before each
        /// company and sets it back to 0 afterwards, so every return built carries "1".
        /// </summary>
        private int documentCount;
        /// <summary>
        /// Schedule A rows from every semiweekly company of the current createXML call. createXML
        /// hands them to its caller.
        /// </summary>
        private List<_943ScheduleA> m_scheduleAdataList = new List<_943ScheduleA>();

        /// <summary>
        /// Returns one Form943Data per entry of lstEmpList, in list order. Duplicate ids give
        /// duplicate returns, and an empty list gives an empty result plus an empty Schedule A
        /// list. A null lstEmpList throws at ForEach. If building any company throws, the loop
        /// stops and nothing is returned. scheduleAdataList then keeps the value the caller passed
        /// in, because it is assigned only after the loop.
        /// </summary>
        public List<Form943Data> createXML(string strQtr, string strYear, string strTransmitterID, List<string> lstEmpList,PreparerInfo pr, ref List<_943ScheduleA> scheduleAdataList)
        {

            global::System.Collections.Generic.List<Form943Data> datalist;
            Form943Data data;
            // Must be set before the loop, since createEmployerFile reads strTaxYear to build each
            // company's file path.
            strTaxYear = strYear;
            documentCount = 0;
            // A fresh list for every call, so rows from an earlier call on the same builder do not
            // reach this caller. The list handed out by the previous call is not touched.
            m_scheduleAdataList = new List<_943ScheduleA>();
            data = new Form943Data();
            datalist = new List<Form943Data>();
            // Companies are built one at a time in list order. The delegate writes to the outer
            // data and datalist variables.
            lstEmpList.ForEach((Action<string>)delegate (string emp)
            {
                // documentCount becomes 1 here and createEmployerFile copies it into
                // strDocumentCount; it is then reset to 0. With three ids, each of the three
                // returns therefore carries "1".
                documentCount++;
                data = createEmployerFile(emp.ToString(), pr);
                datalist.Add(data);
                documentCount = 0;
            });

            // The caller's list is replaced, not appended to. It receives the Schedule A rows of
            // every semiweekly company in this call, or an empty list if none was semiweekly.
            scheduleAdataList = m_scheduleAdataList;
            return datalist;
        }

        /// <summary>
        /// Builds the return for one company. It looks up the company folder and the 943 file for
        /// strTaxYear, then copies and cleans the business, address and preparer details. Next it
        /// reads each return field from the file through get943Field, converting amounts and coded
        /// answers. Schedule A rows and monthly liabilities are read only for the depositor type
        /// whose indicator matched. Failures from Int32.Parse or Convert.ToDecimal propagate to
        /// createXML and stop the whole run.
        /// </summary>
        private Form943Data createEmployerFile(string strCompId, PreparerInfo pr)
        {
            Form943Data _945File = new Form943Data();
            DateUtilities dateUtil = new DateUtilities();


            StringUtilities stringUtil = new StringUtilities();
            DataUtilities dataUtil = new DataUtilities();
            XMLutil _943 = new XMLutil();
            Calc calc = new Calc();

            _945File.strCompanyId = strCompId;


            string strCompanyFolder;
            string ein = "";
            // The company folder comes from a PublicVariables instance built with this id. Both
            // the 943 file path and the setup path ex are built from that folder.
            PublicVariables obtain_pv = new PublicVariables(strCompId);
            strCompanyFolder = obtain_pv.GetCompanyPath();

            // Path of this company's 943 XML file for the tax year. Every get943Field and
            // get943ScheduleA call below reads from this path.
            string strFilePath = stringUtil.getXML943File(strCompanyFolder, strTaxYear);
            // Separate path under the same folder, used only for the setup field read just below.
            String ex = strCompanyFolder + StringTable.LabelStrings.eHJNYN113(20098);


            // The existence check is on the 943 file path, while the read uses ex. When the 943
            // file is absent, ein stays empty and goes into the name-control comparison as such.
            if (System.IO.File.Exists(strFilePath))
            {

                // Read with 2 as the last argument. Its value only decides whether the name
                // control is taken from the owner name or from the business name.
                ein = _943.getPRSetupField(ex, StringTable.LabelStrings.eHJNYN113(20130), 2);
            }


            BusinessInfo busInfo = new BusinessInfo();
            // Business details for the company. FederalId, BusinessName and OwnerName are used
            // below without null checks, so a null value in any of them would make its Replace
            // calls throw NullReferenceException.
            busInfo = dataUtil.getBusinessInfo(strCompId);


            // Always "1" when reached through createXML, which sets documentCount to 1 just before
            // this call.
            _945File.strDocumentCount = documentCount.ToString();
            // The content location is FederalId with two substrings removed. The EIN further down
            // is built from FederalId in the same way, with its own two removals.
            _945File.strContentLocation = busInfo.FederalId;
            _945File.strContentLocation = _945File.strContentLocation.Replace(StringTable.LabelStrings.eHJNYN113(20148),"");
            _945File.strContentLocation = _945File.strContentLocation.Replace(StringTable.LabelStrings.eHJNYN113(20154),"");
            // The document ids come from separate DateTime.Now reads, each formatted with its own
            // table format string. The 943 and Schedule A ids add a fixed suffix after the time.
            _945File.ReturnHeader94xstrDocumentId = System.DateTime.Now.ToString(StringTable.LabelStrings.eHJNYN113(20160));
            _945File.IRS943strDocumentId = System.DateTime.Now.ToString(StringTable.LabelStrings.eHJNYN113(20188)) + StringTable.LabelStrings.eHJNYN113(20216);
            _945File.IRSScheduleAstrDocumentId = System.DateTime.Now.ToString(StringTable.LabelStrings.eHJNYN113(20222)) + StringTable.LabelStrings.eHJNYN113(20250);
            // The electronic postmark joins two parts. The first is the current local time in one
            // table format. The second is a fixed DateTimeOffset with a +5 hour offset in another
            // format, so that part is the same on every run and does not follow the machine's time
            // zone.
            _945File.strElectronicPostmark =   System.DateTime.Now.ToString(StringTable.LabelStrings.eHJNYN113(20256)) + new DateTimeOffset(2008, 5, 1, 6, 30, 0, new TimeSpan(5, 0, 0)).ToString(StringTable.LabelStrings.eHJNYN113(20298));
            // Three substrings are deleted, then one substring is replaced by another. Because the
            // replacement runs last, text it produces is not deleted again.
            _945File.strBusinessName1 = busInfo.BusinessName;
            _945File.strBusinessName1 = _945File.strBusinessName1.Replace(StringTable.LabelStrings.eHJNYN113(20306),"");
            _945File.strBusinessName1 = _945File.strBusinessName1.Replace(StringTable.LabelStrings.eHJNYN113(20312),"");
            _945File.strBusinessName1 = _945File.strBusinessName1.Replace(StringTable.LabelStrings.eHJNYN113(20318),"");
            _945File.strBusinessName1 = _945File.strBusinessName1.Replace(StringTable.LabelStrings.eHJNYN113(20324), StringTable.LabelStrings.eHJNYN113(20332));


            // The second business name line is always empty.
            _945File.strBusinessName2 = "";

            string businessNameControl = "";
            // Chooses where the four-character name control comes from. When the setup field
            // equals the compared table value, it comes from OwnerName, or is empty if OwnerName
            // is empty. Otherwise it comes from BusinessName.
            if (ein == StringTable.LabelStrings.eHJNYN113(20338))
            {
                businessNameControl = busInfo.OwnerName;
                if (busInfo.OwnerName != "")
                {
                    businessNameControl = businessNameControl.Replace(StringTable.LabelStrings.eHJNYN113(20344),"");
                    businessNameControl = businessNameControl.Replace(StringTable.LabelStrings.eHJNYN113(20350),"");
                    businessNameControl = businessNameControl.Replace(StringTable.LabelStrings.eHJNYN113(20356),"");
                    businessNameControl = businessNameControl.Replace(StringTable.LabelStrings.eHJNYN113(20362),"");
                    businessNameControl = businessNameControl.Replace(StringTable.LabelStrings.eHJNYN113(20368), StringTable.LabelStrings.eHJNYN113(20376));
                    // The control is built from its own copy of OwnerName. It is trimmed first, so
                    // outer spaces take none of the four positions, and then five substrings are
                    // deleted.
                    string ownerName = busInfo.OwnerName;
                    ownerName = ownerName.Trim();
                    ownerName = ownerName.Replace(StringTable.LabelStrings.eHJNYN113(20382),"");
                    ownerName = ownerName.Replace(StringTable.LabelStrings.eHJNYN113(20388),"");
                    ownerName = ownerName.Replace(StringTable.LabelStrings.eHJNYN113(20394),"");
                    ownerName = ownerName.Replace(StringTable.LabelStrings.eHJNYN113(20400),"");
                    ownerName = ownerName.Replace(StringTable.LabelStrings.eHJNYN113(20406),"");
                    SuperString sstr = new SuperString(ownerName);
                    // Takes the first four characters of the cleaned owner name; for example, a
                    // cleaned name of SMITHFARMS gives SMIT.
                    _945File.strBusinessNameControl = sstr.Left(4);
                }
                else{   _945File.strBusinessNameControl = "";}
            } else{
                businessNameControl = busInfo.BusinessName;
                businessNameControl = businessNameControl.Replace(StringTable.LabelStrings.eHJNYN113(20412),"");
                businessNameControl = businessNameControl.Replace(StringTable.LabelStrings.eHJNYN113(20418),"");
                businessNameControl = businessNameControl.Replace(StringTable.LabelStrings.eHJNYN113(20424),"");
                businessNameControl = businessNameControl.Replace(StringTable.LabelStrings.eHJNYN113(20430),"");
                businessNameControl = businessNameControl.Replace(StringTable.LabelStrings.eHJNYN113(20436), StringTable.LabelStrings.eHJNYN113(20444));
                // Works like the owner branch but uses three deletions on a trimmed copy of
                // BusinessName; for example, a cleaned name of GREENACRES gives GREE.
                string name = busInfo.BusinessName;
                name = name.Trim();
                name = name.Replace(StringTable.LabelStrings.eHJNYN113(20450),"");
                name = name.Replace(StringTable.LabelStrings.eHJNYN113(20456),"");
                name = name.Replace(StringTable.LabelStrings.eHJNYN113(20462),"");
  

                SuperString sstr = new SuperString(name);
                _945File.strBusinessNameControl = sstr.Left(4);
            }

            AddressInfo adr = new AddressInfo();
            // The address record is fetched by the business's idAddressInfo together with the
            // company id.
            adr = dataUtil.getAdrressInfo(busInfo.idAddressInfo, strCompId);

            _945File.strBusinessAddressLine1 = adr.address1;
            _945File.strBusinessAddressLine1 = _945File.strBusinessAddressLine1.Replace(StringTable.LabelStrings.eHJNYN113(20468),"");
            _945File.strBusinessAddressLine1 = _945File.strBusinessAddressLine1.Replace(StringTable.LabelStrings.eHJNYN113(20474),"");
            _945File.strBusinessAddressLine1 = _945File.strBusinessAddressLine1.Replace(StringTable.LabelStrings.eHJNYN113(20480),"");
            _945File.strBusinessAddressLine1 = _945File.strBusinessAddressLine1.Replace(StringTable.LabelStrings.eHJNYN113(20486), StringTable.LabelStrings.eHJNYN113(20494));
            _945File.strBusinessAddressLine2 = adr.address2;
            _945File.strBusinessAddressLine2 = _945File.strBusinessAddressLine2.Replace(StringTable.LabelStrings.eHJNYN113(20500),"");
            _945File.strBusinessCity = adr.city;
            _945File.strBusinessCity = _945File.strBusinessCity.Replace(StringTable.LabelStrings.eHJNYN113(20506),"");
            _945File.strBusinessState = adr.state;
            _945File.strBusinessZipCode = adr.zip;
            _945File.strBusinessZipCode = _945File.strBusinessZipCode.Replace(StringTable.LabelStrings.eHJNYN113(20512),"");
            _945File.strBusinessZipCode = _945File.strBusinessZipCode.Replace(StringTable.LabelStrings.eHJNYN113(20518),"");
            // A zip that IsValidNumeric rejects after the two deletions is cleared. After this
            // step, a non-empty zip is always one the helper accepted.
            if (stringUtil.IsValidNumeric(_945File.strBusinessZipCode) == false)
                _945File.strBusinessZipCode = "";
            // Only strictly more than five characters are cut, keeping the first five; for
            // example, 123456789 becomes 12345. Zips of five characters or fewer stay as they are.
            if (_945File.strBusinessZipCode.Length > 5)
            {
                SuperString sstr = new SuperString(_945File.strBusinessZipCode);
                _945File.strBusinessZipCode = sstr.Left(5);
            }
            XMLutil _945 = new XMLutil();

            // A null signer email becomes an empty string. The other preparer fields below are
            // copied without this check.
            if (pr.signerEmail != null)
                _945File.strSignerEmailAddress = pr.signerEmail;
            else
                _945File.strSignerEmailAddress = "";

            // The EIN starts again from FederalId rather than from the content location, and has
            // its own two removals.
            _945File.strBusinessEIN = busInfo.FederalId;
            _945File.strBusinessEIN = _945File.strBusinessEIN.Replace(StringTable.LabelStrings.eHJNYN113(20524),"");
            _945File.strBusinessEIN = _945File.strBusinessEIN.Replace(StringTable.LabelStrings.eHJNYN113(20530),"");
            // Name, title and signature are copied from pr unchanged.
            _945File.strSignerName = pr.signerName;
            _945File.strSignerTitle = pr.signerTitle;
            _945File.strSignerSignature = pr.signerSignature;
            _945File.strSignerPhone = pr.signerPhone;
            // The phone has three substrings deleted. A null signerPhone would throw
            // NullReferenceException at the first Replace.
            _945File.strSignerPhone = _945File.strSignerPhone.Replace(StringTable.LabelStrings.eHJNYN113(20536),"");
            _945File.strSignerPhone = _945File.strSignerPhone.Replace(StringTable.LabelStrings.eHJNYN113(20542),"");
            _945File.strSignerPhone = _945File.strSignerPhone.Replace(StringTable.LabelStrings.eHJNYN113(20548),"");
            _945File.strSignerEmailAddress = _945File.strSignerEmailAddress.ToString();
            // The signing date is the current local time in the table's format, not a value taken
            // from pr.
            _945File.strSignerDateSigned = System.DateTime.Now.ToString(StringTable.LabelStrings.eHJNYN113(20554));
            // Third-party authorization is always the same table value, whatever pr holds. The
            // designee name, phone and DPIN that follow are copied from pr as given.
            _945File.strAuthorizeThirdParty = StringTable.LabelStrings.eHJNYN113(20578);
            _945File.strDesigneeName = pr.designeeName;
            _945File.strDesigneePhone = pr.designeePhone;
            _945File.strDPIN = pr.DPIN;
            // Scratch variables shared by every field read below. Each read block resets them, so
            // a value from one field cannot carry into the next.
            String str_return = "";
            Decimal dec_return = 0;

            // Read with 1 as the third argument. The first compared value becomes empty, the
            // second becomes a marked table value, and anything else, including an empty result,
            // is stored unchanged.
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(20584), 1, "", "");
            
            if (str_return == StringTable.LabelStrings.eHJNYN113(20620))
                str_return = "";
            else if (str_return == StringTable.LabelStrings.eHJNYN113(20626))
                str_return = StringTable.LabelStrings.eHJNYN113(20632);

            _945File.PriorAddressInd = str_return.ToString();

            str_return = "";
            // Uses the same mapping as the prior-address indicator, with its own pair of compared
            // values.
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(20638), 1, "", "");
            if (str_return == StringTable.LabelStrings.eHJNYN113(20672))
                str_return = "";
            else if (str_return == StringTable.LabelStrings.eHJNYN113(20678))
                str_return = StringTable.LabelStrings.eHJNYN113(20684);


            _945File.FutureFilingNotRequiredInd = str_return.ToString();

            str_return = "";
            // Employee count. An empty field becomes "0" before parsing.
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(20690), 1, "", "");
            if (str_return == "")
                str_return = "0";

            // Uses Int32.Parse, so the count must be a whole number. For example, 007 becomes 7
            // and is stored as "7", while 12.5 or text throws FormatException and stops the whole
            // createXML run.
            dec_return = Int32.Parse(str_return);
            str_return = dec_return.ToString();


            _945File.EmployeeCnt = str_return.ToString();
            str_return = "";
            dec_return = 0;

            // Every amount follows one pattern. An empty field gets a default string from the
            // table, Convert.ToDecimal parses it with the current culture, and ToString with a
            // table format string writes it back. A non-numeric value throws FormatException and
            // ends the run.
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(20706), 1, "", "");
            if (str_return == "")
                str_return = StringTable.LabelStrings.eHJNYN113(20722);

            dec_return = Convert.ToDecimal(str_return);
            str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(20734));
            _945File.SocialSecurityTaxCashWagesAmt = str_return.ToString();


            str_return = "";
            dec_return = 0;

            // The social security tax is read on its own, like every amount here. Nothing checks
            // it against the wages read just before.
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(20742), 1, "", "");
            if (str_return == "")
                str_return = StringTable.LabelStrings.eHJNYN113(20758);

            dec_return = Convert.ToDecimal(str_return);
            str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(20770));
            _945File.SocialSecurityTaxAmt = str_return.ToString();


            str_return = "";
            dec_return = 0;

            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(20778), 1, "", "");
            if (str_return == "")
                str_return = StringTable.LabelStrings.eHJNYN113(20794);

            dec_return = Convert.ToDecimal(str_return);
            str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(20806));
            _945File.MedicareTaxCashWagesAmt = str_return.ToString();

            str_return = "";
            dec_return = 0;

            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(20814), 1, "", "");
            if (str_return == "")
                str_return = StringTable.LabelStrings.eHJNYN113(20830);

            dec_return = Convert.ToDecimal(str_return);
            str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(20842));
            _945File.MedicareTaxWithheldAmt = str_return.ToString();




            str_return = "";
            dec_return = 0;

            // The wages subject to additional Medicare withholding and the withheld amount below
            // are two separate file fields, each parsed and reformatted on its own.
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(20850), 1, "", "");
            if (str_return == "")
                str_return = StringTable.LabelStrings.eHJNYN113(20866);

            dec_return = Convert.ToDecimal(str_return);
            str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(20878));
            _945File.TotMedcrTaxCashWagesAddnlWhAmt = str_return.ToString();



            str_return = "";
            dec_return = 0;

            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(20886), 1, "", "");
            if (str_return == "")
                str_return = StringTable.LabelStrings.eHJNYN113(20902);

            dec_return = Convert.ToDecimal(str_return);
            str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(20914));
            _945File.AddnlMedicareTaxWithholdingAmt = str_return.ToString();

            str_return = "";
            dec_return = 0;

            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(20922), 1, "", "");
            if (str_return == "")
                str_return = StringTable.LabelStrings.eHJNYN113(20938);

            dec_return = Convert.ToDecimal(str_return);
            str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(20950));
            _945File.FederalIncomeTaxWithheldAmt = str_return.ToString();


            str_return = "";
            dec_return = 0;

            // The totals before and after adjustment, the total tax, deposits, balance due and
            // overpayment are all read as stored in the file. None of them is computed here from
            // the other amounts.
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(20958), 1, "", "");
            if (str_return == "")
                str_return = StringTable.LabelStrings.eHJNYN113(20974);

            dec_return = Convert.ToDecimal(str_return);
            str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(20986));
            _945File.TotalTaxBeforeAdjustmentAmt = str_return.ToString();


            str_return = "";
            dec_return = 0;

            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(20994), 1, "", "");
            if (str_return == "")
                str_return = StringTable.LabelStrings.eHJNYN113(21012);

            dec_return = Convert.ToDecimal(str_return);
            str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21024));
            _945File.CurrentYearAdjustmentAmt = str_return.ToString();


            str_return = "";
            dec_return = 0;

            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21032), 1, "", "");
            if (str_return == "")
                str_return = StringTable.LabelStrings.eHJNYN113(21050);

            dec_return = Convert.ToDecimal(str_return);
            str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21062));
            _945File.TotalTaxAfterAdjustmentAmt = str_return.ToString();

            str_return = "";
            dec_return = 0;

            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21070), 1, "", "");
            if (str_return == "")
                str_return = StringTable.LabelStrings.eHJNYN113(21088);

            dec_return = Convert.ToDecimal(str_return);
            str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21100));
            _945File.PayrollTaxCreditAmt = str_return.ToString();

            str_return = "";
            dec_return = 0;
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21108), 1, "", "");
            if (str_return == "")
                str_return = StringTable.LabelStrings.eHJNYN113(21126);

            dec_return = Convert.ToDecimal(str_return);
            str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21138));
            _945File.TotalTaxAmt = str_return.ToString();


            str_return = "";
            dec_return = 0;
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21146), 1, "", "");
            if (str_return == "")
                str_return = StringTable.LabelStrings.eHJNYN113(21164);

            dec_return = Convert.ToDecimal(str_return);
            str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21176));
            _945File.TotalTaxDepositAmt = str_return.ToString();


            str_return = "";
            dec_return = 0;
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21184), 1, "", "");
            if (str_return == "")
                str_return = StringTable.LabelStrings.eHJNYN113(21202);

            dec_return = Convert.ToDecimal(str_return);
            str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21214));
            // Balance due and overpaid are both read and kept. Nothing here zeroes one when the
            // other is set.
            _945File.BalanceDueAmt = str_return.ToString();

            str_return = "";
            dec_return = 0;
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21222), 1, "", "");
            if (str_return == "")
                str_return = StringTable.LabelStrings.eHJNYN113(21242);

            dec_return = Convert.ToDecimal(str_return);
            str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21254));
            _945File.OverpaidAmt = str_return.ToString();


            str_return = "";
            dec_return = 0;
            // These coded answers use "1" and "2": "1" becomes empty and "2" becomes a table
            // value. Any other value, including an empty result, is stored unchanged.
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21262), 1, "", "");
            if (str_return == "1")
                str_return = "";
            else if (str_return == "2")
                str_return = StringTable.LabelStrings.eHJNYN113(21298);
            _945File.ApplyOverpaymentNextReturnInd = str_return;


            str_return = "";
            // The refund choice uses the same "1"/"2" mapping as the apply-to-next-return choice
            // above. Both are read independently, so both can end up marked.
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21304), 1, "", "");
            if (str_return == "1")
                str_return = "";
            else if (str_return == "2")
                str_return = StringTable.LabelStrings.eHJNYN113(21340);
            _945File.RefundOverpaymentInd = str_return;


            // The routing number, and later the account number, are copied from the file as read,
            // with no format check.
            str_return = "";
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21346), 1, "", "");
            if (str_return == "")
                str_return = "";
            _945File.RoutingTransitNum = str_return.ToString();

            str_return = "";
            // The checking and savings indicators use the same "1"/"2" mapping as the overpayment
            // choices.
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21366), 1, "", "");
            if (str_return == "1")
                str_return = "";
            else if (str_return == "2")
                str_return = StringTable.LabelStrings.eHJNYN113(21402);
            _945File.CheckingAccountInd = str_return.ToString();

            str_return = "";
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21408), 1, "", "");
            if (str_return == "1")
                str_return = "";
            else if (str_return == "2")
                str_return = StringTable.LabelStrings.eHJNYN113(21444);
            _945File.SavingsAccountInd = str_return.ToString();

            str_return = "";
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21450), 1, "", "");
            if (str_return == "")
                str_return = "";
            _945File.DepositorAccountNum = str_return.ToString();

            str_return = "";
            // The two depositor indicators are read with 2 as the third argument. "0" becomes
            // empty and "1" becomes a table value, and the stored results decide which of the
            // blocks below runs.
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21470), 2, "", "");
            if (str_return == "0")
                str_return = "";
            else if (str_return == "1")
                str_return = StringTable.LabelStrings.eHJNYN113(21524);
            _945File.SemiweeklyScheduleDepositorInd = str_return;

            str_return = "";
            str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21530), 2, "", "");
            if (str_return == "0")
                str_return = "";
            else if (str_return == "1")
                str_return = StringTable.LabelStrings.eHJNYN113(21578);
            _945File.MonthlyScheduleDepositorInd = str_return;

            str_return = "";
            // Schedule A rows and the monthly amounts are read only when the semiweekly indicator
            // was set to its marked value above. The rows are added to the list held by this
            // builder, so with several companies the caller receives the rows of all of them.
            if (_945File.SemiweeklyScheduleDepositorInd == StringTable.LabelStrings.eHJNYN113(21584))
            {
                // Each semiweekly company keeps its own rows on its return; they are also
                // appended to the builder's list, so that list merges all companies.
                _945File.scheduleA = _943.get943ScheduleA(strFilePath, StringTable.LabelStrings.eHJNYN113(21590), 3);
                // AddRange copies the row references into the shared list. A null result from
                // get943ScheduleA would throw ArgumentNullException here.
                m_scheduleAdataList.AddRange(_945File.scheduleA);

                // A semiweekly company's monthly liabilities are read with 3 as the third
                // argument. An empty January falls back to the literal 0.00, while the later
                // months use table defaults.
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21600), 3, "", "");
                if (str_return == "")
                    str_return = "0.00";
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21628));
                _945File.TaxLiabilityAmtJan = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21636), 3, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(21652);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21664));
                _945File.TaxLiabilityAmtFeb = str_return.ToString();

                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21672), 3, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(21688);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21700));
                _945File.TaxLiabilityAmtMar = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21708), 3, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(21724);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21736));
                _945File.TaxLiabilityAmtApr = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21744), 3, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(21760);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21772));
                _945File.TaxLiabilityAmtMay = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21780), 3, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(21796);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21808));
                _945File.TaxLiabilityAmtJun = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21816), 3, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(21832);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21844));
                _945File.TaxLiabilityAmtJul = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21852), 3, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(21868);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21880));
                _945File.TaxLiabilityAmtAug = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21888), 3, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(21904);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21916));
                _945File.TaxLiabilityAmtSep = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21924), 3, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(21942);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21954));
                _945File.TaxLiabilityAmtOct = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(21962), 3, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(21980);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(21992));
                _945File.TaxLiabilityAmtNov = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(22000), 3, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(22018);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(22030));
                _945File.TaxLiabilityAmtDec = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(22038), 3, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(22058);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(22070));
                // The yearly total is read from the file, not summed from the twelve monthly
                // values above.
                _945File.TotalTaxLiabilityForYearAmt = str_return.ToString();


                str_return = "";
                dec_return = 0;
            }

            // Runs after the semiweekly block. If both indicators match, these monthly values and
            // the yearly total replace the ones read there, while the Schedule A rows already
            // added stay. If neither indicator matches, the monthly fields are left unset on the
            // return.
            if (_945File.MonthlyScheduleDepositorInd == StringTable.LabelStrings.eHJNYN113(22078))
            {
                // Reads month by month like the semiweekly block, but with 2 as the third argument
                // and table defaults for every month, January included.
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(22084), 2, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(22104);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(22116));
                _945File.TaxLiabilityAmtJan = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(22124), 2, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(22144);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(22156));
                _945File.TaxLiabilityAmtFeb = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(22164), 2, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(22184);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(22196));
                _945File.TaxLiabilityAmtMar = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(22204), 2, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(22224);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(22236));
                _945File.TaxLiabilityAmtApr = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(22244), 2, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(22264);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(22276));
                _945File.TaxLiabilityAmtMay = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(22284), 2, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(22304);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(22316));
                _945File.TaxLiabilityAmtJun = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(22324), 2, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(22344);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(22356));
                _945File.TaxLiabilityAmtJul = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(22364), 2, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(22384);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(22396));
                _945File.TaxLiabilityAmtAug = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(22404), 2, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(22424);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(22436));
                _945File.TaxLiabilityAmtSep = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(22444), 2, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(22464);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(22476));
                _945File.TaxLiabilityAmtOct = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(22484), 2, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(22504);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(22516));
                _945File.TaxLiabilityAmtNov = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(22524), 2, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(22544);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(22556));
                _945File.TaxLiabilityAmtDec = str_return.ToString();


                str_return = "";
                dec_return = 0;
                str_return = _943.get943Field(strFilePath, StringTable.LabelStrings.eHJNYN113(22564), 2, "", "");
                if (str_return == "")
                    str_return = StringTable.LabelStrings.eHJNYN113(22584);
                dec_return = Convert.ToDecimal(str_return);
                str_return = dec_return.ToString(StringTable.LabelStrings.eHJNYN113(22596));
                // The yearly total is again taken as stored, not added up from the months.
                _945File.TotalTaxLiabilityForYearAmt = str_return.ToString();


                str_return = "";
                dec_return = 0;
            }
            // Cleared first so the field is assigned on every path below.
            _945File._2020IpAddress = "";
            string str;
            try
            {
                // Each company makes its own blocking request to the table address and keeps the
                // trimmed response text, so a run over many companies makes one request per
                // return.
                str = new System.Net.WebClient().DownloadString(StringTable.LabelStrings.eHJNYN113(22604)).Trim();
            }
            catch (System.Net.WebException)
            {
                // Only WebException is caught here. Other exceptions from WebClient propagate to
                // createXML and stop the run.
                str = "";
            }
            // A failed or empty response makes the field fall back to a fixed table value.
            // Otherwise the downloaded text is stored.
            if (str == null || str == "")
            {
                _945File._2020IpAddress = StringTable.LabelStrings.eHJNYN113(22650);
            }
            else
            {
                _945File._2020IpAddress = str;
            }

            // Handed back to createXML, which appends it to the result list in the order of the
            // company ids.
            return _945File;
        }

    }
}
