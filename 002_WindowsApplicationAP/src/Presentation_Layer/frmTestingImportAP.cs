namespace WindowsApplication_AP.Presentation_Layer
{
    /// <summary>
    /// Asks for the company whose old AP data is imported (frmAPMain.forTestingImport): the company
    /// id dialog of frmTestingOnly, giving the id typed as companyId after OK.
    /// </summary>
    public class frmTestingImportAP : frmTestingOnly
    {
        public string companyId
        {
            get { return test; }
        }
    }
}
