/*
 * Holds a department's text code and name next to a numeric id and two nullable timestamps; the
 * constructor makes the strings empty, the id zero and both dates null.
 */
using System;
using System.Data.Linq.Mapping;

namespace WindowsApplication_GL.Business_Layer
{
    internal class MainDepartmentsTable
    {
        public string departmentID { get; set; }
        public string departmentName { get; set; }
        public long id { get; set; }
        public DateTime? createDate { get; set; }
        public DateTime? changeDate { get; set; }

        public MainDepartmentsTable()
        {
            departmentID = string.Empty;
            departmentName = string.Empty;
            id = 0L;
            createDate = null;
            changeDate = null;
        }
    }
}
