/*
 * Holds one journal entry as a plain settable record: a text journal identifier, its name and a
 * numeric id, all starting empty or zero.
 */
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using C1.Win.C1FlexGrid.Util;
using C1.Win.C1Input;
using Microsoft.VisualBasic;
using System.Data.SqlClient;

namespace WindowsApplication_GL.Business_Layer
{
    class JournalTable
    {
        public string journalID { get; set; }
        public string journalName { get; set; }
        public long id { get; set; }

        public JournalTable()
        {
            journalID = string.Empty;
            journalName = string.Empty;
            id = 0;
        }
    }
}
