/*
 * Reads general-ledger master rows joined to their chart-of-accounts entries. The main departments
 * are loaded first and passed through deptSpecialCase. If any departments remain, each row also
 * gets a department id and a department string from getDept; otherwise those two fields stay at
 * their defaults. Errors are shown in a message box.
 */
using System;
using System.Collections.Generic;
using System.Data.Linq;
using System.Linq;
using System.Windows.Forms;

namespace WindowsApplication_GL.Business_Layer
{
  internal partial class DBase
  {
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public List<GLMasterConsolidateTable> readGLMasterConsolidate(string strMasterConn)
    {

      List<MainDepartmentsTable> departments = readMainDepartments(strMasterConn);
      // The adjusted list replaces the original, so the Count check below sees the result of
      // deptSpecialCase.
      departments = deptSpecialCase(departments);

      // Starts empty, so a failed query returns an empty list instead of null.
      List<GLMasterConsolidateTable> rtnKkmMaster = new List<GLMasterConsolidateTable>();

      if (departments.Count > 0)
      {
        try
        {
          dbMyDB = new MyDatabaseContext(strMasterConn);
          dbMyDB.Connection.Open();
          Table<GL_Master> Master = dbMyDB.GL_Master;
          Table<GL_ChartOfAccounts> Chart = dbMyDB.GL_ChartOfAccounts;
          // Inner join on IdChartOfAccounts = Id, so master rows without a matching chart entry
          // are left out. A null IdDepartment becomes 0, for example.
          rtnKkmMaster = Master.Join(Chart, (GL_Master s) => s.IdChartOfAccounts, (GL_ChartOfAccounts m) => (long?)m.Id, (GL_Master s, GL_ChartOfAccounts m) => new GLMasterConsolidateTable
          {
            id = s.Id,
            accountNumber = (float)m.AccountNumber,
            beginningYear = (int)s.BeginningYear,
            idChartOfAccounts = (long)s.IdChartOfAccounts,
            idDepartment = (s.IdDepartment == null) ? 0L : ((long)s.IdDepartment),
            deptIdStr = getDept(s.IdDepartment, departments),
            openingBalance = (decimal)s.OpeningBalance
          }).ToList<GLMasterConsolidateTable>();
        }
        catch (Exception ex)
        {
          MessageBox.Show(ex.Message, "readGLMasterConsolidate()");
        }
        finally
        {
          // Runs after both success and error, closing the connection of the context this call
          // just created.
          dbMyDB.Connection.Close();
        }
      }
      else
      {
        try
        {
          dbMyDB = new MyDatabaseContext(strMasterConn);
          dbMyDB.Connection.Open();
          Table<GL_Master> Master = dbMyDB.GL_Master;
          Table<GL_ChartOfAccounts> Chart = dbMyDB.GL_ChartOfAccounts;
          // Same join without the department fields.
          rtnKkmMaster = Master.Join(Chart, (GL_Master s) => s.IdChartOfAccounts, (GL_ChartOfAccounts m) => (long?)m.Id, (GL_Master s, GL_ChartOfAccounts m) => new GLMasterConsolidateTable
          {
            id = s.Id,
            accountNumber = (float)m.AccountNumber,
            beginningYear = (int)s.BeginningYear,
            idChartOfAccounts = (long)s.IdChartOfAccounts,
            openingBalance = (decimal)s.OpeningBalance
          }).ToList<GLMasterConsolidateTable>();
        }
        catch (Exception ex)
        {
          MessageBox.Show(ex.Message, "readGLMasterConsolidate()");
        }
        finally
        {
          dbMyDB.Connection.Close();
        }
      }

      return rtnKkmMaster;
    }
  }
}
