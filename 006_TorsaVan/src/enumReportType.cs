namespace TorsaVan
{
    /// <summary>
    /// Which preparer file XMLutil reads: the W2 one unless a 1099 instance asks otherwise.
    /// </summary>
    enum enumReportType
    {
        eW2,
        e1099,
        eW2State,
        eStateQuarterly,
        eStateMonthly
    }
}
