using System;
using System.Text.RegularExpressions;

namespace TorsaVan
{
    /// <summary>
    /// Calendar quarters and years of a tax year.
    /// </summary>
    class DateUtilities
    {
        public DateTime GetStartOfQuarter(int year, Quarter quarter)
        {
            return new DateTime(year, 3 * ((int)quarter - 1) + 1, 1);
        }

        public DateTime GetEndOfQuarter(int year, Quarter quarter)
        {
            return GetStartOfQuarter(year, quarter).AddMonths(3).AddDays(-1);
        }

        public DateTime GetStartOfYear(int year)
        {
            return new DateTime(year, 1, 1);
        }

        public DateTime GetEndOfYear(int year)
        {
            return new DateTime(year, 12, 31);
        }

        /// <summary>
        /// The quarter of a month: 1-3 give 1, 10-12 give 4.
        /// </summary>
        public int GetQuarterInt(int month)
        {
            return (month - 1) / 3 + 1;
        }

        /// <summary>
        /// The quarter number in a quarter text such as "3", "03", "Q3" or "3rd"; 0 when it holds
        /// no digit.
        /// </summary>
        public int convertm_qtr(string quarter)
        {
            Match digit = Regex.Match(quarter ?? "", "[1-4]");
            return digit.Success ? Convert.ToInt32(digit.Value) : 0;
        }

        /// <summary>
        /// The first and last day of the quarter and of its first and second months, as short
        /// dates when asText is set, else as full date and time text.
        /// </summary>
        public void getQuarterDates(string year, int quarter, ref string quarterStart, ref string quarterEnd,
            ref string month1Start, ref string month1End, ref string month2Start, ref string month2End, bool asText)
        {
            DateTime start = GetStartOfQuarter(Convert.ToInt32(year), (Quarter)quarter);
            string format = asText ? "MM/dd/yyyy" : "G";
            quarterStart = start.ToString(format);
            quarterEnd = start.AddMonths(3).AddDays(-1).ToString(format);
            month1Start = start.ToString(format);
            month1End = start.AddMonths(1).AddDays(-1).ToString(format);
            month2Start = start.AddMonths(1).ToString(format);
            month2End = start.AddMonths(2).AddDays(-1).ToString(format);
        }
    }
}
