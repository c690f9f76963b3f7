namespace TorsaVan
{
    /// <summary>
    /// One state line of the 940 Schedule A (credit reduction).
    /// </summary>
    class ScheduleA940
    {
        public string FUTAStateCd = "";
        public string TotalTaxableFUTAWagesAmt = "";
        public string CreditReductionRt = "";
        public string CreditReductionAmt = "";
    }
}
