/*
 * Describes one vendor line: department, vendor and account ids, a decimal amount and a credit
 * flag, plus nullable timestamps. The constructor zeroes every number, clears the flag and leaves
 * both dates null.
 */
using System;
using System.Data.Linq.Mapping;

namespace WindowsApplication_GL.Business_Layer
{
    internal class MainVendorDetailsTable
    {
        public long departmentID { get; set; }
        public long vendorID { get; set; }
        public bool credit { get; set; }
        public long chartOfAccountsId { get; set; }
        public decimal amount { get; set; }
        public long id { get; set; }
        public DateTime? createDate { get; set; }
        public DateTime? changeDate { get; set; }

        public MainVendorDetailsTable()
        {
            departmentID = 0L;
            vendorID = 0L;
            credit = false;
            chartOfAccountsId = 0L;
            amount = 0.00m;
            id = 0L;
            createDate = null;
            changeDate = null;
        }
    }
}
