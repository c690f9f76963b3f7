/*
 * Holds one detail line of a recurring entry, keyed by postID, with an account, a decimal amount,
 * a credit flag and a department; its strings start empty, not null.
 */
namespace WindowsApplication_GL.Business_Layer
{
    class RecurringEntriesDetailsOld
    {
        public string postID { get; set; }
        public float accountID { get; set; }
        public decimal amount { get; set; }
        public bool credit { get; set; }
        public string departmentID { get; set; }

        public RecurringEntriesDetailsOld()
        {
            postID = string.Empty;
            accountID = 0;
            amount = 0;
            credit = false;
            departmentID = string.Empty;
        }
    }
}
