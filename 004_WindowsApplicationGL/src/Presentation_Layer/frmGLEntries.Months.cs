/*
 * Nested month enumeration with an ALL choice at zero, ahead of the twelve calendar months.
 */
namespace WindowsApplication_GL.Presentation_Layer
{
    partial class frmGLEntries
    {
        public enum Months
        {
            /// <summary>
            /// Because ALL is zero, January through December take the values 1 to 12, matching
            /// calendar month numbers.
            /// </summary>
            ALL = 0,
            January,
            February,
            March,
            April,
            May,
            June,
            July,
            August,
            September,
            October,
            November,
            December
        }
    }
}
