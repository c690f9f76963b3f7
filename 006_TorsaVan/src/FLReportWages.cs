/*
 * Declares two plain data holders with no behavior: one pairs an EIN with a wage total, the other
 * holds state tax IDs, a state code, a numeric id and two optional dates.
 */
using System;
using System.Data.SqlClient;
using System.Windows.Forms;


namespace TorsaVan
{
    public class ReportInfo
    {
        public string strEIN;
        /// <summary>
        /// Kept as a string, so parsing or formatting the amount is left to whoever fills or reads
        /// it.
        /// </summary>
        public string TotslWages;
    }

    //declaration for statetax ID
    class StateID
    {
        public string SWTID { get; set; }

        public string SUIID { get; set; }

        public string StateCode { get; set; }

        public long id { get; set; }

        public DateTime? CreateDate { get; set; }

        public DateTime? ChangedDate { get; set; }

        /// <summary>
        /// Strings start empty instead of null, id starts at 0 and both dates start null, marking
        /// the dates as not yet set.
        /// </summary>
        public StateID()
        {
            id = 0;
            SWTID = string.Empty;
            SUIID = string.Empty;
            StateCode = string.Empty;
            ChangedDate = null;
            CreateDate = null;
        }
    }
}
