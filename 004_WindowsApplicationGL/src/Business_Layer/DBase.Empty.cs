using System.Data.Linq;
using System.Windows.Forms;
using WindowsApplication_GL;


namespace WindowsApplication_GL.Business_Layer
{
    partial class DBase
    {
    }
}
