using System;
using System.Collections.Generic;
using System.Linq;

namespace TorsaVan
{
    /// <summary>
    /// Payroll reads of the company database that Calc builds its quarterly figures from. Dates
    /// come as text, employee ids are PR_EmployeeInfo row ids.
    /// </summary>
    class MicrosoftAccess
    {
        private MyDatabaseContext open(string cmpId)
        {
            return new MyDatabaseContext(new PublicVariables(cmpId).GetPath());
        }

        /// <summary>
        /// The employees paid by payroll checks in the period.
        /// </summary>
        public List<string> connectTo941CheckregToSelectEmp(string cmpId, string begDate, string endDate)
        {
            DateTime beg = Convert.ToDateTime(begDate), end = Convert.ToDateTime(endDate);
            return open(cmpId).Main_CheckRegister
                .Where(c => c.CheckType == 2 && c.CheckDate >= beg && c.CheckDate <= end && c.IdEmployee != null)
                .Select(c => c.IdEmployee.Value).Distinct().ToList().Select(id => id.ToString()).ToList();
        }

        public List<Employee> connectTo941Employee(string cmpId)
        {
            return open(cmpId).PR_EmployeeInfo.ToList()
                .Select(e => new Employee { EmpID = e.Id.ToString(), EmpType = e.EmpType.ToString() }).ToList();
        }

        /// <summary>
        /// The employee's payroll checks of the period; PostID is the check's row id, which its
        /// pay and deduction lines point to.
        /// </summary>
        public List<Checkreg> connectToCheckregByEmp(string cmpId, string empId, string begDate, string endDate)
        {
            DateTime beg = Convert.ToDateTime(begDate), end = Convert.ToDateTime(endDate);
            long employee = Convert.ToInt64(empId);
            return open(cmpId).Main_CheckRegister
                .Where(c => c.IdEmployee == employee && c.CheckType == 2 && c.CheckDate >= beg && c.CheckDate <= end).ToList()
                .Select(c => new Checkreg
                {
                    Date = c.CheckDate ?? DateTime.MinValue,
                    EmpID = empId,
                    CheckNumber = c.CheckNumber,
                    Amount = c.CheckTotalAmount ?? 0,
                    PostID = c.Id.ToString(),
                    Memo = c.MemoCheck
                }).ToList();
        }

        /// <summary>
        /// The pay lines of the payroll checks of the period. PayType is "W" for a wage line and
        /// "P" for a pre-tax line.
        /// </summary>
        public List<Payinfo> connectToPayinfoByCheckDate(string cmpId, string begDate, string endDate)
        {
            DateTime beg = Convert.ToDateTime(begDate), end = Convert.ToDateTime(endDate);
            var rows = from p in open(cmpId).PR_PayInformation
                       where p.Main_CheckRegister.CheckType == 2 && p.Main_CheckRegister.CheckDate >= beg && p.Main_CheckRegister.CheckDate <= end
                       select new { p, p.Main_CheckRegister };
            return rows.ToList().Select(r => toPayinfo(r.p, r.Main_CheckRegister)).ToList();
        }

        internal static Payinfo toPayinfo(PR_PayInformation p, Main_CheckRegister check)
        {
            return new Payinfo
            {
                EmpID = check.IdEmployee.ToString(),
                CheckDate = check.CheckDate ?? DateTime.MinValue,
                CheckNumber = check.CheckNumber,
                PayType = p.PayType == true ? "W" : "P",
                PayTypeID = (int)(p.IdDescription ?? 0),
                TaxMethod = p.TaxMethod.ToString(),
                PayMethod = p.PayMethod,
                TotalAmount = p.TotalAmount ?? 0,
                StateCode = p.StateCode,
                SUICode = p.SUICode,
                PostID = p.PostID.ToString()
            };
        }

        public List<PayType> connectToPaytype(string cmpId)
        {
            return open(cmpId).PR_PayType.ToList().Select(t => new PayType
            {
                id = t.Id,
                idDescription = t.IdDescription ?? 0,
                FWT = t.FWT ?? false, FICA = t.FICA ?? false, FUTA = t.FUTA ?? false, MED = t.MED ?? false,
                SWT = t.SWT ?? false, SUI = t.SUI ?? false, SDI = t.SDI ?? false, EFICA = t.EFICA ?? false, EMED = t.EMED ?? false
            }).ToList();
        }

        /// <summary>
        /// The pre-tax deductions; NumID is the description id that pay lines carry as PayTypeID.
        /// </summary>
        public List<Pretaxded> connectToPreTaxDed(string cmpId)
        {
            return open(cmpId).PR_PreTaxDeduction.ToList().Select(d => new Pretaxded
            {
                ID = d.Id.ToString(),
                NumID = (int)(d.IdDescription ?? 0),
                FWT = d.FWT ?? false, FICA = d.FICA ?? false, MED = d.MED ?? false, EFICA = d.EFICA ?? false, EMED = d.EMED ?? false,
                SWT = d.SWT ?? false, SUI = d.SUI ?? false, SDI = d.SDI ?? false
            }).ToList();
        }

        /// <summary>
        /// The state deductions (withholding) taken on one check.
        /// </summary>
        public List<DeductionInformation> connectToStateDeadInfoByPostId(string cmpId, string postId, string state, string empId)
        {
            long post = Convert.ToInt64(postId);
            return open(cmpId).PR_DeductionInformation.Where(d => d.PostID == post && d.StateCode == state).ToList()
                .Select(d => new DeductionInformation
                {
                    Amount = (float)(d.Amount ?? 0),
                    PostID = post,
                    StateCode = d.StateCode,
                    RecordId = d.Id,
                    idDescription = d.IdDescription ?? 0
                }).ToList();
        }
    }
}
