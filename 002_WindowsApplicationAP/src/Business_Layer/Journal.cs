/*
 * Describes a journal by a string identifier, a name and a numeric id; the constructor starts both
 * strings empty and the id at zero.
 */
namespace WindowsApplication_AP.Business_Layer
{
    internal class Journal
    {
        public string journalID
        {
            get;
            set;
        }

        public string journalName
        {
            get;
            set;
        }

        public long id
        {
            get;
            set;
        }

        public Journal()
        {
            this.journalID = string.Empty;
            this.journalName = string.Empty;
            this.id = 0L;
        }
    }
}
