namespace TorsaVan
{
    /// <summary>
    /// One validation finding: the company (or a code) it belongs to and its message.
    /// </summary>
    public class ErrorUtilities
    {
        public string strBusinessID = "";
        public string Error = "";
    }
}
