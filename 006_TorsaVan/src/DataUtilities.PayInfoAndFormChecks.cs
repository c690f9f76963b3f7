/*
 * Reads payroll records from a company-specific database. Each query method builds a database
 * context from the path that PublicVariables resolves for the company id, then runs a LINQ to SQL
 * query against it. One method collects distinct employee ids from check register entries that are
 * joined to their pay information and filtered by date range and state. Two others report whether
 * the PR_W2Information or Main_1099 tables hold any rows for a year, and a small helper joins
 * strings with spaces.
 */
using System;
using System.Collections.Generic;
using System.Data.Linq;
using System.Linq;
using System.Text;
using System.Windows.Forms;

namespace TorsaVan
{
    partial class DataUtilities
    {
        /// <summary>
        /// Returns employee ids as strings. The join keeps only check register entries that have
        /// pay information whose PostID equals the register Id.
        /// </summary>
        public List<string> getCheckRegisterEmployee(string cmpId, long EmpID, DateTime begDate, DateTime endDate, string strState)
        {
            EmployeeInfo employeeInfo = new EmployeeInfo();
            List<string> EmployeeIdCheckRegister = new List<string>();
            BusinessInfo businessInfo = new BusinessInfo();
            PublicVariables publicVariables = new PublicVariables(cmpId);
            string dbpath = publicVariables.GetPath();

            MyDatabaseContext contextdb = new MyDatabaseContext(dbpath);
            Table<Main_CheckRegister> mainCheckRegister = contextdb.Main_CheckRegister;
            Table<PR_PayInformation> mainPayInformation = contextdb.PR_PayInformation;
            // The register Id is cast to long? so that both join keys have the same type as the
            // nullable PostID.
            var q = from p in mainCheckRegister
                    join pt in mainPayInformation on (long?)p.Id equals pt.PostID
                    select new { p, pt };
            // Both date bounds are inclusive. A row matches the state when either its StateCode or
            // its SUICode equals strState.
            var query = from p in q
                        where (p.p.CheckDate >= begDate) && (p.p.CheckDate <= endDate)
                        && ((p.pt.StateCode == strState)
                        || (p.pt.SUICode == strState))
                        && p.p.CheckType.Equals(2)
                        && p.p.PR_EmployeeInfo.EmpType != 3
                        select p;
            // Distinct collapses repeats when one employee has several matching checks, so each id
            // is added once.
            var PostWorkersEmployee = query.Select(o => o.p.IdEmployee).Distinct();
            foreach (long? employee in PostWorkersEmployee)
            {
                EmployeeIdCheckRegister.Add(employee.Value.ToString());
            }

            return EmployeeIdCheckRegister;      
            
        }

        public Payinfo getPayinformation(string cmpId, long EmpID)
        {
            Payinfo Payup = new Payinfo();
            return Payup;
        }

        /// <summary>
        /// A space is appended after every element, so ["a","b"] gives "a b " with a trailing
        /// space, and an empty array gives "".
        /// </summary>
        public string ConvertStringArrayToString(string[] array)
        {
            StringBuilder builder = new StringBuilder();
            foreach (string value in array)
            {
                builder.Append(value);
                builder.Append(' ');
            }
            return builder.ToString();
        }

        /// <summary>
        /// Returns true as soon as the first row for the year is read, and false when the query
        /// yields no rows.
        /// </summary>
        public bool checkW2(string cmpId, int year)
        {
            bool temp = false;
            PublicVariables publicVariables = new PublicVariables(cmpId);
            string dbpath = publicVariables.GetPath();

            MyDatabaseContext contextdb = new MyDatabaseContext(dbpath);
            Table<PR_W2Information> w2 = contextdb.PR_W2Information;
            var query = from w2people in w2
                        where w2people.Year == year
                        select w2people;
            foreach (PR_W2Information eachW2 in query)
            {
                if(year == (int)eachW2.Year)
                {
                    temp = true;
                    break;
                }
            }

            return temp;
        }
        /// <summary>
        /// Same pattern as checkW2, applied to the Main_1099 table.
        /// </summary>
        public bool check1099(string cmpId, int year)
        {
            bool temp = false;
            PublicVariables publicVariables = new PublicVariables(cmpId);
            string dbpath = publicVariables.GetPath();

            MyDatabaseContext contextdb = new MyDatabaseContext(dbpath);
            Table<Main_1099> w2 = contextdb.Main_1099;
            var query = from w2people in w2
                        where w2people.Year == year
                        select w2people;
            foreach (Main_1099 eachW2 in query)
            {
                if (year == (int)eachW2.Year)
                {
                    temp = true;
                    break;
                }
            }

            return temp;
        }
    }

}
