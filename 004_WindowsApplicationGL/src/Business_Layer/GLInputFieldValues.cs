/*
 * Holds the values for one entry as typed in (date, check number, vendor id and item description,
 * journal id, entry description and cleared flag), all starting blank.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    public class GLInputFieldValues
    {
        public DateTime? entryDate { get; set; }
        public string checkNumber { get; set; }
        public long idVendor { get; set; }
        public string vendorItemDesc { get; set; }
        public long idJournal { get; set; }
        public string entryDescription { get; set; }
        public Boolean cleared { get; set; }

        public GLInputFieldValues()
        {
            // Starts as null rather than as a default date.
            entryDate = new DateTime?();
            checkNumber = string.Empty;
            idVendor = 0;
            vendorItemDesc = string.Empty;
            idJournal = 0;
            entryDescription = string.Empty;
            cleared = false;
        }
    }
}
