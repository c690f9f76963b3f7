using System;

namespace WindowsApplication_GL.Business_Layer
{
    /// <summary>
    /// The GL_SysInfo row: the date (as text) up to which GL entries are processed.
    /// </summary>
    class GLSysInfoTable
    {
        public long id { get; set; }
        public string processedUntil { get; set; }

        public GLSysInfoTable()
        {
            id = 0;
            processedUntil = string.Empty;
        }
    }
}
