using System;

namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// Settings for one report run; zero ids and null dates mean that filter was not chosen.
    /// </summary>
    public class ReportOptions
    {
        public DateTime? startDate { get; set; }
        public DateTime? endDate { get; set; }
        public DateTime? savedDate { get; set; }
        public string reportName { get; set; }
        public long idDept { get; set; }
        public long idVendor { get; set; }
        public long idCashAccount { get; set; }
        public string departmentId { get; set; }
        /// <summary>
        /// Account range is held both as a number and as its record id; keep the two in step.
        /// </summary>
        public float startAccountNumber { get; set; }
        public long startAccountNumberId { get; set; }
        public float endAccountNumber { get; set; }
        public long endAccountNumberId { get; set; }
        public string optionsChosen { get; set; }
        public int signChange { get; set; }
        public bool specialCase { get; set; }
        public bool plSortByCheckNumber { get; set; }

        public ReportOptions()
        {
            startDate = null;
            endDate = null;
            savedDate = null;
            reportName = "";
            idDept = Convert.ToInt64(0);
            idVendor = Convert.ToInt64(0);
            idCashAccount = Convert.ToInt64(0);
            departmentId = "";
            startAccountNumber = Convert.ToSingle(0);
            startAccountNumberId = Convert.ToInt64(0);
            endAccountNumber = Convert.ToSingle(0);
            endAccountNumberId = Convert.ToInt64(0);
            optionsChosen = "";
            // Defaults to 1 so amounts keep their sign unless a report sets another multiplier.
            signChange = 1;
            specialCase = false;
            // False leaves the default ordering in place.
            plSortByCheckNumber = false;
        }
    }
}
