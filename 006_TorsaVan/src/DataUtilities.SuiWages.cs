/*
 * Totals one employee's pay amounts for a state and date range from the database at the company's
 * path: a single query filters the pay lines, and the matching amounts are summed in memory.
 */
using System;
using System.Linq;
using System.Windows.Forms;

namespace TorsaVan
{
    partial class DataUtilities
    {
        /// <summary>
        /// Adds up the employee's pay lines subject to the state's unemployment insurance. Both date
        /// bounds are inclusive, so a check dated exactly on endDate still counts.
        /// </summary>
        public decimal PayQuarySUIWagesForEmp(String cmpId, long EmpID,
                                          DateTime begDate, DateTime endDate, String mState)
        {
            EmployeeInfo empInfo = new EmployeeInfo();
            Checkreg checkReg = new Checkreg();
            BusinessInfo busInfo = new BusinessInfo();

            PublicVariables mPubVariables = new PublicVariables(cmpId);

            string path = mPubVariables.GetPath();
            // The context is built from the company-specific path, so cmpId decides which database
            // is read.
            MyDatabaseContext MainContext = new MyDatabaseContext(path);

            var pays = MainContext.PR_PayInformation;
            var paytypes = MainContext.PR_PayType;
            // The inner join drops pay lines that have no pay type with the same IdDescription,
            // and a line counts if either its SUI code or its state code equals mState.
            var query = from p in pays
                        join pt in paytypes on p.IdDescription equals pt.IdDescription
                        where p.Main_CheckRegister.CheckDate >= begDate
                        && p.Main_CheckRegister.CheckDate <= endDate
                        && p.Main_CheckRegister.IdEmployee == EmpID
                        && p.Main_CheckRegister.CheckType.Equals(2)
                        && (p.SUICode == mState || p.StateCode == mState)
                        && p.PayType == true
                        && (p.Main_CheckRegister.PR_EmployeeInfo.EmpType != 3)
                        select new { p.TotalAmount };

            var data = query.ToList();
            decimal total = 0;
            foreach (var L in data)
            {
                // A null amount adds zero, and when no rows match the method returns 0.
                total += L.TotalAmount ?? 0;
            }
            return total;
        }
    }
}
