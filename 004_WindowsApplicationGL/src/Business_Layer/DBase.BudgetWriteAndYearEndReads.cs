/*
 * Partial DBase methods that each build a new data context in the shared dbMyDB field, open its
 * connection, and either insert budget rows or read year-end close, chart-of-accounts and asset
 * rows into table objects. Each of these catches every exception, shows it in a message box
 * instead of rethrowing, and closes the connection in finally. One private helper strips a zero-id
 * department from a list.
 */
using System;
using System.Data.Linq;
using System.Linq;
using System.Collections.Generic;
using System.Windows.Forms;

namespace WindowsApplication_GL.Business_Layer
{
	partial class DBase
	{
		/// <summary>
		/// One GL_Budget row is built per entry, and all rows are inserted with a single
		/// SubmitChanges. If it fails, the caller gets no signal beyond the message box.
		/// </summary>
		public void writeBudget(List<BudgetTable> budgetEntries)
		{
			List<GL_Budget> dataEntries = new List<GL_Budget>();
			GL_Budget GoalLine = null;
			try
			{
				dbMyDB = new MyDatabaseContext(strConnString);
				dbMyDB.Connection.Open();
				for (int i = 0; i < budgetEntries.Count; i++)
				{
					GoalLine = new GL_Budget();
					GoalLine.IdChartOfAccounts = (long?)budgetEntries[i].idCoa;
					// An idDept of 0 means no department, so IdDepartment is left unset rather
					// than set to 0.
					if (budgetEntries[i].idDept != 0)
						GoalLine.IdDepartment = (long?)budgetEntries[i].idDept;
					GoalLine.Month = (int?)budgetEntries[i].month;
					GoalLine.MonthlyAmount = (decimal?)budgetEntries[i].monthlyAmount;
					GoalLine.Year = (int?)budgetEntries[i].year;
					GoalLine.YearlyAmount = (decimal?)budgetEntries[i].yearlyAmount;
					dataEntries.Add(GoalLine);
				}
				dbMyDB.GL_Budget.InsertAllOnSubmit(dataEntries);
				dbMyDB.SubmitChanges();
			}
			catch (Exception e)
			{
				MessageBox.Show(e.Message, "BUDGET - ERROR");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}
		}

		/// <summary>
		/// FirstOrDefault takes the first row only. An empty table makes this return null,
		/// overwriting the new object. After an exception, the new, unfilled object is returned
		/// instead.
		/// </summary>
		public GLYearEndCloseTable readGLYearEndClose()
		{
			GLYearEndCloseTable yearEndClose = new GLYearEndCloseTable();
			try
			{
				dbMyDB = new MyDatabaseContext(strConnString);
				dbMyDB.Connection.Open();
				yearEndClose = (from item in dbMyDB.GetTable<GL_YearEndClose>()
								select new GLYearEndCloseTable
								{
									date = item.Date,
									dateStamp = item.DateStamp,
									password = item.Password,
									id = item.Id
								}).FirstOrDefault();
			}
			catch (Exception e)
			{
				MessageBox.Show(e.Message, "BOOK CLOSE - ERROR");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}
			return yearEndClose;
		}

		/// <summary>
		/// This overload reads the same first row from the database at the given connection string.
		/// dbMyDB then holds a context on that database until the next call replaces it.
		/// </summary>
		public GLYearEndCloseTable readGLYearEndClose(string yearEndCloseStrConn)
		{
			GLYearEndCloseTable yearEndClose = new GLYearEndCloseTable();
			try
			{
				dbMyDB = new MyDatabaseContext(yearEndCloseStrConn);
				dbMyDB.Connection.Open();
				yearEndClose = (from item in dbMyDB.GetTable<GL_YearEndClose>()
								select new GLYearEndCloseTable
								{
									date = item.Date,
									dateStamp = item.DateStamp,
									password = item.Password,
									id = item.Id
								}).FirstOrDefault();
			}
			catch (Exception e)
			{
				MessageBox.Show(e.Message, "BOOK CLOSE - ERROR");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}
			return yearEndClose;
		}

		/// <summary>
		/// Both bounds are inclusive and compared as floats. For example, 1000 to 1999 keeps
		/// accounts 1000 and 1999. The matching rows are sorted by account number ascending after
		/// the query returns.
		/// </summary>
		public List<ChartOfAccountsTable> readGLChartOfAccounts(float startAccountNum, float endAccountNum)
		{
			List<ChartOfAccountsTable> coa = null;
			try
			{
				dbMyDB = new MyDatabaseContext(strConnString);
				dbMyDB.Connection.Open();
				coa = (from item in dbMyDB.GetTable<GL_ChartOfAccounts>()
					   where (float)item.AccountNumber >= startAccountNum &&
					(float)item.AccountNumber <= endAccountNum
					   select new ChartOfAccountsTable
					   {
						   // A null column reads as false or 0.
						   accountActive = (item.AccountActive == null ? false : (bool)item.AccountActive),
						   accountCashFlow = (item.AccountCashFlow == null ? (short)0 : (short)item.AccountCashFlow),
						   accountConsolidateThru = (item.AccountConsolidateThru == null ? 0f : (float)item.AccountConsolidateThru),
						   accountName = item.AccountName,
						   accountNumber = (float)item.AccountNumber,
						   accountType = (item.AccountType == null ? 0 : (int)item.AccountType),
						   id = item.Id,
						   idGroup = (long)item.IdGroup
					   }).ToList<ChartOfAccountsTable>();
			}
			catch (Exception e)
			{
				MessageBox.Show(e.Message, "CHART OF ACCOUNTS - ERROR");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}
			// coa is still null only when the query threw. Callers then get an empty list, never
			// null.
			if (coa == null)
				return new List<ChartOfAccountsTable>();
			return coa.OrderBy(item => item.accountNumber).ToList();
		}

		public List<ReportDepreciationOfAssetsTable> readDepreciationAssetEntries(ReportOptions options)
		{
			var reportDepreciations = new List<ReportDepreciationOfAssetsTable>();
			try
			{
				dbMyDB = new MyDatabaseContext(strConnString);
				dbMyDB.Connection.Open();
				// Assets come back oldest purchase first. The term in months is turned into text
				// for the report.
				reportDepreciations = (from item in dbMyDB.GetTable<GL_Assets>().OrderBy(item => item.PurchaseDate)
									   select new ReportDepreciationOfAssetsTable
									   {
										   description = item.AssetName,
										   bookValue = (float)item.BookValue,
										   dateAcquired = item.PurchaseDate,
										   term = item.NumberOfMonth.ToString(),
										   monthlyDepreciation = (float)item.MonthlyDepreciation,
										   accumDepreciation = (float)item.AccumDepreciation,
										   residualValue = (float)item.ResidualValue
									   }).ToList<ReportDepreciationOfAssetsTable>();
			}
			catch (Exception e)
			{
				MessageBox.Show(e.Message, "ASSET DEPRECIATION - ERROR");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}
			return reportDepreciations;
		}

		/// <summary>
		/// FindIndex finds only the first department with id 0, so at most one entry is removed.
		/// The list passed in is changed in place, and the same instance is returned.
		/// </summary>
		private List<MainDepartmentsTable> deptSpecialCase(List<MainDepartmentsTable> departments)
		{
			int i = departments.FindIndex(cc => cc.id == 0);
			if (i != -1)
				departments.RemoveAt(i);
			return departments;
		}

	}
}
