/*
 * Builds one CAdata record per company id. createXML stores the quarter and year in fields, resets
 * documentCount, then calls createEmployerFile for each id in order, so the n-th employer gets
 * strDocumentCount n. createEmployerFile depends on those fields, so it works only after createXML
 * has set them. It derives the quarter's first and last days, then fills the employer, preparer
 * and contact fields, with the contact fields copied from the preparer. Next it adds one wage
 * record per employee returned for the quarter, accumulating the totals. Last, it counts the
 * employees returned for each of the quarter's three months.
 */
using System;
using System.Collections.Generic;

namespace TorsaVan
{
    /// <summary>
    /// Builds the California DE9 quarterly wage return of each employer: the employer and its
    /// preparer, and every employee paid California wages in the quarter with the wages, the
    /// wages subject to unemployment insurance and the state tax withheld.
    /// </summary>
    class CA
    {
        private const string State = "CA";
        /// <summary>
        /// Set by createXML and read by createEmployerFile, as text because it is also copied into
        /// each record.
        /// </summary>
        private string strReturnQuarter;
        private string strTaxYear;
        /// <summary>
        /// The 1-based position of the employer being built in the current createXML call.
        /// </summary>
        private int documentCount;

        /// <summary>
        /// One record for each company id in lstEmpList, in list order. strQtr is the quarter
        /// number "1" to "4".
        /// </summary>
        public List<CAdata> createXML(string strQtr, string strYear, string strTransmitterID, List<string> lstEmpList)
        {
            DateUtilities du = new DateUtilities();
            strReturnQuarter = du.convertm_qtr(strQtr).ToString();
            strTaxYear = strYear;
            // Reset on each call, so numbering restarts at 1 for each batch.
            documentCount = 0;
            List<CAdata> calist = new List<CAdata>();
            lstEmpList.ForEach(emp =>
            {
                // Incremented before the record is built, so the first employer gets 1.
                documentCount++;
                calist.Add(createEmployerFile(emp));
            });
            return calist;
        }

        private CAdata createEmployerFile(string strCompId)
        {
            CAdata ca = new CAdata();
            DateUtilities du = new DateUtilities();
            DataUtilities data = new DataUtilities();
            StringUtilities stu = new StringUtilities();
            FormValidator validator = new FormValidator();
            Calc calc = new Calc();

            Quarter quarter = (Quarter)Convert.ToInt32(strReturnQuarter);
            DateTime begin = du.GetStartOfQuarter(Convert.ToInt32(strTaxYear), quarter);
            DateTime end = du.GetEndOfQuarter(Convert.ToInt32(strTaxYear), quarter);

            BusinessInfo bus = data.getBusinessInfo(strCompId);
            AddressInfo addr = data.getAdrressInfo(bus.idAddressInfo, strCompId);
            PreparerInfo pr = new XMLutil().getPreparer();

            ca.strCompanyId = strCompId;
            ca.strDocumentCount = documentCount.ToString();
            ca.strContentLocation = bus.FederalId.Replace("-", "");
            // The timestamp is followed by the document count, so records built in the same second
            // still differ; for example, the third employer ends in "3".
            ca.strDocumentId = DateTime.Now.ToString("yyyyMMddHHmmss") + documentCount;
            ca.strElectronicPostmark = DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss");
            ca.strTaxPeriodBeginDate = begin.ToString("yyyy-MM-dd");
            ca.strTaxPeriodEndDate = end.ToString("yyyy-MM-dd");

            ca.strPreparerBusinessName = pr.PreparerBusinessName ?? "";
            ca.strPreparerAddressLine = pr.PreparerAddress ?? "";
            ca.strPreparerCity = pr.PreparerCity ?? "";
            ca.strPreparerStateOrProvince = pr.PreparerState ?? "";
            // A missing zip becomes "" before Replace runs.
            ca.strPreparerZipCode = (pr.PreparerZip ?? "").Replace("-", "");
            // digits keeps only digit characters: "(555) 123-4567" gives "5551234567", and null
            // gives "".
            ca.strPreparerPhoneNumber = digits(pr.PreparerPhoneNumber);
            ca.strPreparerTypeTIN = "EIN";
            ca.strPreparerTIN = digits(pr.Federalid);

            ca.strReturnQuarter = strReturnQuarter;
            ca.strTaxyear = strTaxYear;
            ca.strSoftwareId = "";
            ca.strReturnType = "REGULAR";
            ca.strAction = "ORIGINAL";
            ca.strReason = "";
            ca.strTypeStateEIN = "EDD";
            ca.strStateEIN = calc.getStateWithholdingAccount(strCompId, State).Replace("-", "").Replace(" ", "");
            ca.strStateEINExtension = "";

            // & becomes the XML entity &amp;, so "A & B" becomes "A &amp; B".
            ca.strBusinessName1 = bus.BusinessName.Replace("&", "&amp;").Trim();
            ca.strBusinessName2 = "";
            ca.strAddressLine1 = addr.address1.Trim();
            ca.strAddressLine2 = addr.address2.Trim();
            ca.strCity = addr.city.Trim();
            ca.strZipCode = addr.zip.Replace("-", "").Replace(" ", "");
            ca.strPhoneNumber = digits(addr.phone);

            string contact = pr.PreparerContactName ?? "";
            // An empty contact name leaves all three name parts empty instead of passing the name
            // to the validator.
            ca.strContactFirstName = contact == "" ? "" : validator.GetFirstName(contact);
            // ?? binds before ?:, so a null middle name from the validator becomes "".
            ca.strContactMiddleName = contact == "" ? "" : validator.GetMiddleName(contact) ?? "";
            ca.strContactLastName = contact == "" ? "" : validator.GetLastName(contact);
            // These copy the preparer values cleaned above, so both contact phone fields hold the
            // same digits.
            ca.strContactStreetAddress = ca.strPreparerAddressLine;
            ca.strContactCity = ca.strPreparerCity;
            ca.strContactStateOrProvince = ca.strPreparerStateOrProvince;
            ca.strContactZipCode = ca.strPreparerZipCode;
            ca.strContactPhoneNumber = ca.strPreparerPhoneNumber;
            ca.strContactPhone = ca.strPreparerPhoneNumber;
            ca.strContactFax = digits(pr.PreparerFaxNumer);
            ca.strContactEmailAddress = pr.PreparerEmail ?? "";

            string strBegin = begin.ToShortDateString(), strEnd = end.ToShortDateString();
            decimal totalWages = 0, taxableWages = 0, withheld = 0;
            // Employee ids arrive as strings and are converted to long for getEmployeeInfo; each
            // id becomes one wage record.
            foreach (string empId in calc.getStateEmployeeRange(strCompId, strBegin, strEnd, State))
            {
                EmployeeInfo emp = data.getEmployeeInfo(strCompId, Convert.ToInt64(empId));
                CAdata.EmployeeInfo wage = new CAdata.EmployeeInfo();
                wage.strEmpID = emp.EmpID;
                wage.strSSN = digits(new WELSANOR.MainSecurityManager().StringDecrypt(emp.SSN, new PublicVariables().flipFlop));
                wage.strFirstName = emp.FName ?? "";
                wage.strMiddleName = emp.MInitial ?? "";
                wage.strLastName = emp.LName ?? "";
                decimal wages = calc.getStateWagesForEmployee(strCompId, strBegin, strEnd, State, empId);
                decimal suiWages = calc.getSUIWagesForEmployee(strCompId, strBegin, strEnd, State, empId);
                decimal tax = calc.getStateDeductionForEmployee(strCompId, strBegin, strEnd, State, empId);
                // "0.00" gives two decimals without separators; for example, 12345.6 gives
                // "12345.60".
                wage.strTotalWages = wages.ToString("0.00");
                wage.strTaxableWages = suiWages.ToString("0.00");
                wage.strTaxWithheld = tax.ToString("0.00");
                wage.strWagePlan = "S";
                // The totals add the unrounded decimals, not the formatted text.
                totalWages += wages;
                taxableWages += suiWages;
                withheld += tax;
                ca.strEmpList.Add(wage);
            }
            ca.strNumberOfEmployees = ca.strEmpList.Count.ToString();
            // Set to "10" only when the quarter has no wage records, otherwise left empty.
            ca.strNoPayrollElect = ca.strEmpList.Count == 0 ? "10" : "";
            ca.strWHTotalWages = totalWages.ToString("0.00");
            ca.strWHTaxableWages = taxableWages.ToString("0.00");
            ca.strTotalIncomeTaxWithheld = withheld.ToString("0.00");
            // The three months start at begin, begin plus one month and begin plus two months.
            ca.strMonth1Employees = employeesPaid(calc, strCompId, begin).ToString();
            ca.strMonth2Employees = employeesPaid(calc, strCompId, begin.AddMonths(1)).ToString();
            ca.strMonth3Employees = employeesPaid(calc, strCompId, begin.AddMonths(2)).ToString();
            return ca;
        }

        /// <summary>
        /// How many employees were paid California wages in the month that starts on monthStart.
        /// </summary>
        private int employeesPaid(Calc calc, string strCompId, DateTime monthStart)
        {
            // The month runs from monthStart to one day before the next month's start, so a start
            // on April 1 ends on April 30.
            return calc.getStateEmployeeRange(strCompId, monthStart.ToShortDateString(), monthStart.AddMonths(1).AddDays(-1).ToShortDateString(), State).Count;
        }

        private static string digits(string text)
        {
            // Null gives "", and every character that is not a digit is dropped.
            return text == null ? "" : new string(Array.FindAll(text.ToCharArray(), char.IsDigit));
        }
    }
}
