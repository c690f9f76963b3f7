/*
 * Holds one year-end close record: a long id, two nullable dates and a password string.
 */
using Microsoft.VisualBasic;
using System;

namespace WindowsApplication_AP.Business_Layer
{
    class GLYearEndCloseTable
    {
        public DateTime? date { get; set; }
        public DateTime? dateStamp { get; set; }
        public string password { get; set; }
        public long id { get; set; }




        /// <summary>
        /// Both dates start null and the password starts empty rather than null.
        /// </summary>
        public GLYearEndCloseTable()
        {
            date = null;
            dateStamp = null;
            password = string.Empty;
            id = 0;
        }

    }
}
