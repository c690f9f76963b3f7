/*
 * Holds an optional start and end date; either may be null.
 */
using System;

namespace WindowsApplication_GL.Business_Layer
{
    class MonthRange
    {
        public DateTime? startDate { get; set; } 
        public DateTime? endDate { get; set; }
    }
}
