namespace TorsaVan
{
    /// <summary>
    /// Federal rates and wage limits of one year, as read from its FEDTDS file.
    /// </summary>
    class FederalTax
    {
        public double MedicareRate;
        public double FICARate;
        public double MaxFICA;
        public double FUTARate;
        public double MaxFUTA;
        public double MaxSimpleIRA;
        public double MaxAuxSimpleIRA;
        public double MinWage;
        public double Max401K;
        public double MaxAux401K;
    }
}
