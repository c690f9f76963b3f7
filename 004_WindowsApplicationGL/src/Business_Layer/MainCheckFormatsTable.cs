/*
 * Holds a file name, a numeric id and a short format code; the constructor sets them to empty or
 * zero.
 */
using System.Data.Linq.Mapping;

namespace WindowsApplication_GL.Business_Layer
{
    internal class MainCheckFormatsTable
    {
        public string fileName { get; set; }
        public long id { get; set; }
        public short checkFormat { get; set; }

        public MainCheckFormatsTable()
        {
            fileName = string.Empty;
            id = 0L;
            checkFormat = 0;
        }
    }
}
