using System.Data.Linq;
using System.Data.OleDb;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.Windows.Forms;

using C1.C1Report;
using C1.Win.C1FlexGrid;

using ErikEJ.SqlCe;

using System.Data.Common;

using WindowsApplication_AP.Business_Layer;

namespace WindowsApplication_AP.Business_Layer
{
    partial class APDatabase
    {
    }
}
