/*
 * Holds one ledger entry as plain properties: its date, amount, account, department and post
 * identifier, plus whether and when it was posted.
 */
using Microsoft.VisualBasic;
using System;

namespace WindowsApplication_AP.Business_Layer
{
    class GLInfoOld
    {
        public DateTime? entryDate { get; set; }
        public decimal amount { get; set; }
        public string accountID { get; set; }
        public string departmentID { get; set; }
        public string postID { get; set; }
        public bool postedToGL { get; set; }
        public DateTime? datePostedGL { get; set; }




        /// <summary>
        /// A new entry starts unposted, with both dates null, the amount zero and every string
        /// empty rather than null.
        /// </summary>
        public GLInfoOld()
        {
            entryDate = null;
            amount = 0;
            accountID = string.Empty;
            departmentID = string.Empty;
            postID = string.Empty;
            postedToGL = false;
            datePostedGL = null;
        }
    }
}
