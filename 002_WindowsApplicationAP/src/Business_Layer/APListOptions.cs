/*
 * Holds the filter and sort choices for an accounts payable listing: an optional due-date range,
 * vendor and department IDs, and two flags that pick vendor or due-date ordering.
 */
using System;
using System.Data.Linq;
using System.Data.SqlServerCe;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    public class APListOptions
    {
        public DateTime? startDueDate { get; set; }
        public DateTime? endDueDate { get; set; }
        public long idVendor { get; set; }
        public long idDept { get; set; }
        public bool printOrderCriteriaByVendor { get; set; }
        public bool printOrderCriteriaByDueDate { get; set; }

        /// <summary>
        /// The defaults mean no date bounds, zero IDs and neither ordering flag set.
        /// </summary>
        public APListOptions()
        {
            startDueDate = null;
            endDueDate = null;
            idVendor = 0;
            idDept = 0;
            printOrderCriteriaByVendor = false;
            printOrderCriteriaByDueDate = false; 
        }
    }
}
