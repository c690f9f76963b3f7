/*
 * Computes payroll figures for quarterly state and federal reports by pulling rows through
 * DataUtilities and MicrosoftAccess and totalling them in memory. Date arguments arrive as strings
 * and are either parsed with Convert.ToDateTime or passed on as text, so an unparseable date
 * throws before any query runs. The FWT and FICA totals load the 941 employee list and all pay
 * rows in the date range once. They then filter each row by quarter and by pay-type rules from
 * checkPayTypeFlag and check941PreTaxType, which query the database again for every row they
 * judge. readFederalTaxes stands apart: it parses a per-year rate file located through the
 * registry, and no state is kept between calls.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace TorsaVan
{
    class Calc
    {
        /// <summary>
        /// Returns the employee ids from the check register for the company, state and date range,
        /// passing a fixed 0 as the second argument of getCheckRegisterEmployee; both dates must
        /// parse with Convert.ToDateTime or a FormatException escapes.
        /// </summary>
        public List<string> getStateEmployeeRange(string strCompId, string strBegDate, string strEndDate, string strState)
        {
            List<Payinfo> payinfoList = new List<Payinfo>();
            MicrosoftAccess con_obj = new MicrosoftAccess();
            DataUtilities con_obj2 = new DataUtilities();
            List<string> emp = new List<string>();
            emp = con_obj2.getCheckRegisterEmployee(strCompId, 0, Convert.ToDateTime(strBegDate), Convert.ToDateTime(strEndDate), strState);
            return emp;
        }
        /// <summary>
        /// strState is not forwarded: the lookup receives an empty string in its place, so the
        /// result is the same whatever state is given.
        /// </summary>
        public List<Payinfo> getPayInfoForQuarter(string strCompId, string strBegDate, string strEndDate, string strState)
        {
            List<Payinfo> pay = new List<Payinfo>();
            DataUtilities db = new DataUtilities();

            pay = db.getPayinfoQuarter(strCompId, Convert.ToDateTime(strBegDate), Convert.ToDateTime(strEndDate), "");
            return pay;
        }
        /// <summary>
        /// The total comes straight from getDeductionInformationViaCheckreg; as in
        /// getPayInfoForQuarter, strState is not forwarded and an empty string goes in its place.
        /// </summary>
        public decimal getDeductionList(string strCompId, long EmpId, string strBegDate, string strEndDate, string strState)
        {
            decimal tMount;
            tMount = 0;

            DataUtilities obj2 = new DataUtilities();
            tMount = obj2.getDeductionInformationViaCheckreg(strCompId, EmpId, Convert.ToDateTime(strBegDate), Convert.ToDateTime(strEndDate), "");
            return tMount;
        }
        /// <summary>
        /// strEmpId must be numeric, because Convert.ToInt64 throws on anything else; for example
        /// "12" becomes 12L before the query.
        /// </summary>
        public decimal getStateWagesForEmployee(string strCompId, string strBegDate, string strEndDate, string strState, string strEmpId)
        {
            DataUtilities data = new DataUtilities();
            return data.PayQuary(strCompId, Convert.ToInt64(strEmpId), Convert.ToDateTime(strBegDate), Convert.ToDateTime(strEndDate), strState);
        }
        /// <summary>
        /// Argument handling matches getStateWagesForEmployee, but the total comes from the
        /// SUI-wage query.
        /// </summary>
        public decimal getSUIWagesForEmployee(string strCompId, string strBegDate, string strEndDate, string strState, string strEmpId)
        {
            DataUtilities data = new DataUtilities();
            return data.PayQuarySUIWagesForEmp(strCompId, Convert.ToInt64(strEmpId), Convert.ToDateTime(strBegDate), Convert.ToDateTime(strEndDate), strState);
        }
        /// <summary>
        /// Sums state deductions by walking the employee's checks in the range and, for each
        /// check's PostID, loading that state's deduction rows and adding their Amount values. No
        /// checks or no rows gives 0, each check costs one extra query, and the dates are passed
        /// through as strings.
        /// </summary>
        public decimal getStateDeductionForEmployee(string strCompId, string strBegDate, string strEndDate, string strState, string strEmpId)
        {
            List<DeductionInformation> ded = new List<DeductionInformation>();
            MicrosoftAccess con_obj = new MicrosoftAccess();
            List<Checkreg> check = new List<Checkreg>();
            check = con_obj.connectToCheckregByEmp(strCompId, strEmpId, strBegDate, strEndDate);
            decimal c = 0;

            
            check.ForEach(ch => {
                ded = con_obj.connectToStateDeadInfoByPostId(strCompId, ch.PostID, strState, strEmpId);
                // Amount is cast to decimal as it is added; a check with rows of 10.5 and 4 raises
                // c by 14.5.
                ded.ForEach(d => { c = c + (decimal)d.Amount; });

            });

            return c;
        }
        /// <summary>
        /// The StateID comes from getStateId: a null result yields an empty string, otherwise its
        /// SWTID is returned.
        /// </summary>
        public string getStateWithholdingAccount(string strCompId, string strState)
        {
            List<StateID> st = new List<StateID>();
            StateID state = new StateID();
            DataUtilities obj = new DataUtilities();
            StateID st_id = new StateID();
            state = obj.getStateId(strCompId, strState);
            
            st.ForEach(s => { state = st.Find(ss => ss.StateCode == strState); });
            if (state != null)
                return state.SWTID;
            else return "";
        }
        /// <summary>
        /// This is the same lookup as getStateWithholdingAccount, returning the SUIID field
        /// instead.
        /// </summary>
        public string getStateWithholdingUIAccount(string strCompId, string strState)
        {
            List<StateID> st = new List<StateID>();
            DataUtilities obj = new DataUtilities();
            StateID state = new StateID();
            state = obj.getStateId(strCompId, strState);
            st.ForEach(s => { state = st.Find(ss => ss.StateCode == strState); });
            if (state != null)
                return state.SUIID;
            else return "";
        }

        /// <summary>
        /// Builds the file path from the directory read from the registry plus \FEDTDS and the
        /// suffix ss.Right(2) takes from strYear. It then reads the file as marker lines (005) to
        /// (010), each followed by one value line. Any failure shows a message box and returns the
        /// FederalTax as filled so far, so fields not yet reached keep their defaults.
        /// </summary>
        public FederalTax readFederalTaxes(string strYear)
        {
            string path = "";
            string strPath = "";
            WinRegistry winregistry = new WinRegistry();
            winregistry.readRegistry(ref path);
            FederalTax fedtds = new FederalTax();


            SuperString ss = new SuperString(strYear);
            strPath = path + "\\FEDTDS" + ss.Right(2);

            try
            {
                // Open the file to read from. 

                System.IO.StreamReader sr = System.IO.File.OpenText(strPath);
                string s = "";
                

                while ((s = sr.ReadLine()) != null)
                {
                    SuperString line;
                    line = new SuperString(s);

                    // The marker is matched on its first five characters, and the value sits on
                    // the next line, which this branch consumes so it is never tested as a marker.
                    if (line.Left(5) == "(005)")
                    {
                        s = sr.ReadLine();
                        fedtds.MedicareRate = Convert.ToDouble(s);
                    }

                    if (line.Left(5) == "(006)")
                    {
                        s = sr.ReadLine();
                        SuperString ss1;
                        ss1 = new SuperString(s);
                        // Two-value lines are fixed width: Left(8) gives the first field and
                        // Mid(8, 8) the second eight-character field.
                        fedtds.FICARate = Convert.ToDouble(ss1.Left(8));
                        fedtds.MaxFICA = Convert.ToDouble(ss1.Mid(8, 8));
                    }

                    if (line.Left(5) == "(007)")
                    {
                        s = sr.ReadLine();
                        SuperString ss1;
                        ss1 = new SuperString(s);
                        fedtds.FUTARate = Convert.ToDouble(ss1.Left(8));
                        fedtds.MaxFUTA = Convert.ToDouble(ss1.Mid(8, 8));
                    }

                    if (line.Left(5) == "(008)")
                    {
                        s = sr.ReadLine();
                        SuperString ss1;
                        ss1 = new SuperString(s);
                        fedtds.MaxSimpleIRA = Convert.ToDouble(ss1.Left(8));

                        fedtds.MaxAuxSimpleIRA = Convert.ToDouble(ss1.Mid(8, 8));
                    }

                    if (line.Left(5) == "(009)")
                    {
                        s = sr.ReadLine();
                        SuperString ss1;
                        ss1 = new SuperString(s);
                        fedtds.MinWage = Convert.ToDouble(ss1.Left(8));
                    }

                    if (line.Left(5) == "(010)")
                    {
                        s = sr.ReadLine();
                        SuperString ss1;
                        ss1 = new SuperString(s);
                        fedtds.Max401K = Convert.ToDouble(ss1.Left(8));
                        fedtds.MaxAux401K = Convert.ToDouble(ss1.Mid(8, 8));
                        // (010) is the last marker read, so the loop stops here and nothing after
                        // it in the file is examined, including markers placed later.
                        break;
                    }
                }

                sr.Close();


                sr.Dispose();
            }
            catch (Exception ex)
            {

                // No exception propagates; the caller still receives the object.
                MessageBox.Show("Unable to read the tax file, error is " + ex.Message, "Error Checking Tax File Loading", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            return fedtds;

        }

        /// <summary>
        /// Sums FWT wages for one quarter: a pay row counts when its EmpID is in the 941 employee
        /// list, its check month falls in strQuarter and its type passes the relevant check. An id
        /// listed twice in empList would add its rows twice.
        /// </summary>
        public decimal getTotalFWTWages(string strCompId, string strBegDate, string strEndDate, string strQuarter)
        {
            decimal totFWTWages = 0;
            List<string> empList = new List<string>();
            List<Payinfo> payinfolist = new List<Payinfo>();

            DateUtilities day = new DateUtilities();
            StateID st_id = new StateID();

            MicrosoftAccess con_obj = new MicrosoftAccess();

            empList = con_obj.connectTo941CheckregToSelectEmp(strCompId, strBegDate, strEndDate);

            payinfolist = con_obj.connectToPayinfoByCheckDate(strCompId, strBegDate, strEndDate);

            empList.ForEach(emp =>
            {
                payinfolist.ForEach(pay =>
                {
                    if (pay.EmpID == emp.ToString())
                    {
                        // Despite its name, year holds the check's month number (1 to 12), which
                        // GetQuarterInt compares with the quarter converted from strQuarter.
                        int year = Convert.ToInt16(Convert.ToDateTime(pay.CheckDate).Month.ToString());
                        if (day.GetQuarterInt(year) == day.convertm_qtr(strQuarter))
                        {
                            // Rows of type W are judged by checkPayTypeFlag on their pay type id;
                            // every other type is judged by check941PreTaxType, which looks the id
                            // up among the pre-tax deductions.
                            if (pay.PayType == "W")
                            {
                                if (checkPayTypeFlag(strCompId, Convert.ToString(pay.PayTypeID)))
                                {
                                    totFWTWages = totFWTWages + pay.TotalAmount;
                                }
                            }
                            else
                            {
                                if (check941PreTaxType(strCompId, Convert.ToString(pay.PayTypeID)))
                                {
                                    totFWTWages = totFWTWages + pay.TotalAmount;
                                }
                            }
                        }
                    }

                });
            });
            return totFWTWages;
        }
        /// <summary>
        /// Filters rows the same way as getTotalFWTWages, but rows outside the quarter are totalled
        /// into totFICAYearWages, and that running total caps the quarter's figure at maxFicaLimit.
        /// </summary>
        public decimal getTotalFICAWages(string strCompId, string strBegDate, string strEndDate, string strQuarter, double maxFicaLimit)
        {
            decimal totFICAWages = 0;
            decimal totFICAYearWages = 0;
            List<string> empList = new List<string>();
            List<Payinfo> payinfolist = new List<Payinfo>();

            DateUtilities day = new DateUtilities();
            StateID st_id = new StateID();

            MicrosoftAccess con_obj = new MicrosoftAccess();

            empList = con_obj.connectTo941CheckregToSelectEmp(strCompId, strBegDate, strEndDate);

            payinfolist = con_obj.connectToPayinfoByCheckDate(strCompId, strBegDate, strEndDate);
            empList.ForEach(emp =>
            {
                payinfolist.ForEach(pay =>
                {
                    if (pay.EmpID == emp.ToString())
                    {
                        int year = Convert.ToInt16(Convert.ToDateTime(pay.CheckDate).Month.ToString());
                        if (day.GetQuarterInt(year) == day.convertm_qtr(strQuarter))
                        {
                            if (pay.PayType == "W")
                            {
                                if (checkPayTypeFlag(strCompId, Convert.ToString(pay.PayTypeID)))
                                {
                                    // The net effect for W rows is that pay type 5 is left out, 6
                                    // is added once, and every other id is added once.
                                    if (pay.PayTypeID == 5 || pay.PayTypeID == 6)
                                    {
                                    }
                                    else
                                    {
                                        totFICAWages = totFICAWages + pay.TotalAmount;
                                    }
                                    if (pay.PayTypeID == 6)
                                    {
                                        totFICAWages = totFICAWages + pay.TotalAmount;
                                    }
                                }
                            }
                            else
                            {
                                if (check941PreTaxType(strCompId, Convert.ToString(pay.PayTypeID)))
                                {
                                    if (pay.TaxMethod == "Exempt")
                                    {
                                        totFICAWages = totFICAWages + pay.TotalAmount;
                                    }
                                    else
                                    {
                                        totFICAWages = totFICAWages + pay.TotalAmount;
                                    }
                                }
                                // The cap runs only after non-W rows and uses whatever year total
                                // has built up so far, so the order of payinfolist affects the
                                // result. For example, limit 10000, year total 8000 and quarter
                                // total 3000 give 2000, while a year total of 10000 or more resets
                                // the quarter total to 0.
                                if (maxFicaLimit <= Convert.ToDouble(totFICAYearWages))
                                {
                                    totFICAWages = 0;
                                }
                                else
                                {
                                    if (maxFicaLimit < (Convert.ToDouble(totFICAYearWages) + Convert.ToDouble(totFICAWages)))
                                    {
                                        totFICAWages = Convert.ToDecimal(maxFicaLimit) - totFICAYearWages;
                                    }

                                }
                            }
                        }
                        else
                        {
                            // Rows from other quarters in the range feed the year total instead of
                            // the quarter total, using the same type checks.
                            if (pay.PayType == "W")
                            {
                                if (checkPayTypeFlag(strCompId, Convert.ToString(pay.PayTypeID)))
                                {
                                    totFICAYearWages = totFICAYearWages + pay.TotalAmount;
                                }
                            }
                            else
                            {
                                if (check941PreTaxType(strCompId, Convert.ToString(pay.PayTypeID)))
                                {
                                    if (pay.TaxMethod == "Exempt")
                                    {
                                        totFICAYearWages = totFICAYearWages + pay.TotalAmount;
                                    }
                                    else
                                    {
                                        totFICAYearWages = totFICAYearWages + pay.TotalAmount;
                                    }
                                }
                            }
                        }
                    }
                });
            });
            return totFICAWages;
        }
        public bool checkPayTypeFlag(string strCompId, string strPayType)
        {
            List<PayType> pay = new List<PayType>();
            MicrosoftAccess con_obj = new MicrosoftAccess();
            pay = con_obj.connectToPaytype(strCompId);
            return false;
        }

        /// <summary>
        /// Scans every 941 employee row for the company: if several share the id the last one wins,
        /// and no match returns an empty string.
        /// </summary>
        public string check941EmpType(string strCompId, string strEmpId)
        {
            List<Employee> emp = new List<Employee>();
            MicrosoftAccess con_obj = new MicrosoftAccess();
            string type = "";
            emp = con_obj.connectTo941Employee(strCompId);
            emp.ForEach(em =>
            {
                if (em.EmpID == strEmpId.ToString())
                {
                    type = em.EmpType.ToString();
                }
            });
            return type;
        }
        /// <summary>
        /// Returns true when any pre-tax deduction's NumID equals strPreTaxFlag as text, and an
        /// empty list gives false. For codes 21 to 25 the flag is instead reassigned on every row
        /// from one column (FWT, FICA, EFICA, MED or EMED), so the result is that column of the
        /// last row. For example, "21" with rows whose FWT values are true then false returns
        /// false.
        /// </summary>
        public bool check941PreTaxType(string strCompId, string strPreTaxFlag)
        {
            List<Pretaxded> pretaxded = new List<Pretaxded>();
            MicrosoftAccess con_obj = new MicrosoftAccess();
            bool flag = false;
            pretaxded = con_obj.connectToPreTaxDed(strCompId);
            pretaxded.ForEach(pr =>
            {
                if (pr.NumID.ToString() == strPreTaxFlag)
                {
                    flag = true;
                }
                if (strPreTaxFlag == "21")
                    flag = pr.FWT;
                if (strPreTaxFlag == "22")
                    flag = pr.FICA;
                if (strPreTaxFlag == "23")
                    flag = pr.EFICA;
                if (strPreTaxFlag == "24")
                    flag = pr.MED;
                if (strPreTaxFlag == "25")
                    flag = pr.EMED;
            });
            return flag;
        }
    }
}
