/*
 * Checks whether various GL tables in a SQL Server Compact database hold any rows, counts AP, AR
 * and payroll rows whose GL-posted flag is not true, and clears or resets a few GL tables. Most
 * methods build a fresh MyDatabaseContext from strConnString or a passed connection string, open
 * its connection, run one query and close the connection in a finally block. The delete and reset
 * methods instead send one SQL statement through a SqlCeConnection. Errors are shown in a message
 * box and never rethrown, so callers get the fallback result: true for the empty checks and 0 for
 * the counts. setConnString must run before any method without a connection-string parameter.
 */
#region Using

using System;
using System.Data;
using System.Data.Linq;
using System.Data.Linq.Mapping;
using System.Windows.Forms;
using System.Collections.Generic;
using System.Data.Common;
using System.Data.SqlServerCe;
using System.Linq;

#endregion

namespace WindowsApplication_GL.Business_Layer
{
	partial class DBase
	{
		/// <summary>
		/// Holds the context from the most recent call; every query method assigns a new one here
		/// before use, so its finally block closes that call's connection.
		/// </summary>
		MyDatabaseContext dbMyDB;

		/// <summary>
		/// Connection string read by every method that takes no connection-string parameter; the
		/// overloads with a parameter neither read nor change it.
		/// </summary>
		public string strConnString;

		/// <summary>
		/// NoInlining stops the JIT from inlining the method, so it stays a separate frame in stack
		/// traces; every method here carries the same attribute.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public void setConnString(string connString)
		{
			// Only stores the value; nothing opens a connection until a query method runs.
			strConnString = connString;
		}

		#region Verify tables are empty

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public bool glEntriesEmpty()
		{
			try
			{
				dbMyDB = new MyDatabaseContext(strConnString);
				dbMyDB.Connection.Open();

				// The identity Select leaves the query unchanged, and Any stops at the first row,
				// so the table is never read in full.
				var GLCount = dbMyDB.GL_Ledger.Select(u => u);

				if (GLCount.Any())
				{
					// Returning from inside try still runs the finally block, so the connection is
					// closed on this path too.
					return false;
				}

			}
			catch (Exception error)
			{
				// After the message box, control falls through to return true, so a failed query
				// reports the table as empty.
				MessageBox.Show(error.Message, "glEntriesEmpty");
			}
			finally
			{
				// If the context constructor throws, dbMyDB still holds the previous call's
				// context (or null on first use), and this Close runs against that when it is not null.
				if (dbMyDB != null)
					dbMyDB.Connection.Close();
			}
			// Reached when the table has no rows or the query failed.
			return true;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public bool glJournalEmpty()
		{
			try
			{
				dbMyDB = new MyDatabaseContext(strConnString);
				dbMyDB.Connection.Open();
				var GLCount = dbMyDB.GL_Journal.Select(u => u);

				if (GLCount.Any())
				{
					return false;
				}
			}
			catch (Exception error)
			{
				// A failure here also ends in return true.
				MessageBox.Show(error.Message, "glJournalEmpty");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}

			return true;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public bool glSetupEmpty()
		{
			try
			{
				dbMyDB = new MyDatabaseContext(strConnString);
				dbMyDB.Connection.Open();
				var GLCount = dbMyDB.GL_Setup.Select(u => u);

				if (GLCount.Any())
				{
					return false;
				}

				else
				{
					// The explicit else returns true for an empty table; the return after the
					// finally block is reached only when an exception was caught.
					return true;
				}
			}
			catch (Exception error)
			{
				MessageBox.Show(error.Message, "glSetupEmpty");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}

			return true;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public bool glCOAEmpty()
		{
			try
			{
				dbMyDB = new MyDatabaseContext(strConnString);
				dbMyDB.Connection.Open();

				var GLCount = dbMyDB.GL_ChartOfAccounts.Select(u => u);

				if (GLCount.Any())
				{
					return false;
				}
			}
			catch (Exception error)
			{
				MessageBox.Show(error.Message, "glCOAEmpty");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}

			return true;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public bool glCOAEmpty(string coaConnSrtring)
		{
			try
			{
				// Queries the database named by the argument, not strConnString, but still
				// replaces the shared dbMyDB field.
				dbMyDB = new MyDatabaseContext(coaConnSrtring);
				dbMyDB.Connection.Open();
				var GLCount = dbMyDB.GL_ChartOfAccounts.Select(u => u);

				if (GLCount.Any())
				{
					return false;
				}
			}
			catch (Exception error)
			{
				MessageBox.Show(error.Message, "glCOAEmpty");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}

			return true;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public bool glMastersEmpty(string masterEntryConnStr)
		{
			try
			{
				// Unlike most checks, this one takes no parameterless form and always uses the
				// supplied connection string.
				dbMyDB = new MyDatabaseContext(masterEntryConnStr);
				dbMyDB.Connection.Open();
				var GLCount = dbMyDB.GL_Master.Select(u => u);

				if (GLCount.Any())
				{
					return false;
				}

			}
			catch (Exception error)
			{
				MessageBox.Show(error.Message, "glMastersEmpty");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}
			return true;
		}


		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public bool reservedAccountsGLEmpty()
		{
			try
			{
				dbMyDB = new MyDatabaseContext(strConnString);
				dbMyDB.Connection.Open();

				// Same empty test as above, applied to the GL reserved-accounts table.
				var GLCount = dbMyDB.GL_ReservedAccountsGL.Select(u => u);


				if (GLCount.Any())
				{
					return false;
				}

			}
			catch (Exception error)
			{
				MessageBox.Show(error.Message, "reservedAccountsGLEmpty");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}
			return true;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public bool reservedAccountsPREmpty()
		{
			try
			{
				dbMyDB = new MyDatabaseContext(strConnString);
				dbMyDB.Connection.Open();

				// Same test against the PR reserved-accounts table.
				var GLCount = dbMyDB.GL_ReservedAccountsPR.Select(u => u);


				if (GLCount.Any())
				{
					return false;
				}

			}
			catch (Exception error)
			{
				MessageBox.Show(error.Message, "reservedAccountsPREmpty");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}
			return true;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public bool glYearEndCloseEmpty()
		{
			try
			{
				dbMyDB = new MyDatabaseContext(strConnString);
				dbMyDB.Connection.Open();
				var GLCount = dbMyDB.GL_YearEndClose.Select(u => u);

				if (GLCount.Any())
				{
					return false;
				}

			}
			catch (Exception error)
			{
				MessageBox.Show(error.Message, "glYearEndCloseEmpty");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}
			return true;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public bool glYearEndCloseEmpty(string yearEndStrConn)
		{
			try
			{
				// Overload that runs against the given connection string instead of strConnString.
				dbMyDB = new MyDatabaseContext(yearEndStrConn);
				dbMyDB.Connection.Open();
				var GLCount = dbMyDB.GL_YearEndClose.Select(u => u);

				if (GLCount.Any())
				{
					return false;
				}

			}
			catch (Exception error)
			{
				MessageBox.Show(error.Message, "glYearEndCloseEmpty");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}
			return true;
		}


		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public bool glRoaEmpty()
		{
			try
			{
				dbMyDB = new MyDatabaseContext(strConnString);
				dbMyDB.Connection.Open();

				// The "Roa" check queries GL_GroupChartOfAccounts.
				var GLCount = dbMyDB.GL_GroupChartOfAccounts.Select(u => u);

				if (GLCount.Any())
				{

					return false;
				}

			}
			catch (Exception error)
			{
				MessageBox.Show(error.Message, "glRoaEmpty");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}
			return true;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public bool glSysInfoEmpty()
		{
			try
			{
				dbMyDB = new MyDatabaseContext(strConnString);
				dbMyDB.Connection.Open();

				// Any row in GL_SysInfo makes this return false.
				var GLCount = dbMyDB.GL_SysInfo.Select(u => u);

				if (GLCount.Any())
				{

					return false;
				}

			}
			catch (Exception error)
			{
				MessageBox.Show(error.Message, "glSysInfoEmpty");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}
			return true;
		}

		#endregion

		#region Find out how many entries are in the AP, AR, and PR tables not posted to GL

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public int APEntriesNotPostedToGL()
		{
			// Starts at 0 so a caught exception before the count is assigned returns 0.
			int GLCount = 0;
			try
			{
				dbMyDB = new MyDatabaseContext(strConnString);
				dbMyDB.Connection.Open();

				var APPosted = dbMyDB.AP_Ledger;
				// A row counts as unposted when its flag is null or false; for example, three rows
				// flagged true, false and null give a count of 2.
				var result = APPosted.Where(u => u.PostedToGL == null || u.PostedToGL != true);

				// Projecting to the flag column does not change how many rows are counted.
				GLCount = result.Select(u => u.PostedToGL).Count();

			}
			catch (Exception error)
			{
				MessageBox.Show(error.Message, "APEntriesNotPostedToGL");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}
			return GLCount;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public int AREntriesNotPostedToGL()
		{
			// Stays 0 if the query throws before the assignment below.
			int GLCount = 0;
			try
			{
				dbMyDB = new MyDatabaseContext(strConnString);
				dbMyDB.Connection.Open();

				var arPmtsPosted = dbMyDB.AR_Payments;
				// The AR count reads AR_Payments and its GLPosted flag rather than a ledger table.
				var result = arPmtsPosted.Where(u => u.GLPosted == null || u.GLPosted != true);

				// Same rule as the AP count: a null or false flag counts as not posted.
				GLCount = result.Select(u => u.GLPosted).Count();

			}
			catch (Exception error)
			{
				MessageBox.Show(error.Message, "AREntriesNotPostedToGL");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}
			return GLCount;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public int PREntriesNotPostedToGL()
		{
			int GLCount = 0;
			try
			{
				dbMyDB = new MyDatabaseContext(strConnString);
				dbMyDB.Connection.Open();

				// The payroll count is taken from Main_CheckRegister rows.
				var CRPosted = dbMyDB.Main_CheckRegister;
				var result = CRPosted.Where(u => u.GLPosted == null || u.GLPosted != true);

				GLCount = result.Select(u => u.GLPosted).Count();

			}
			catch (Exception error)
			{
				MessageBox.Show(error.Message, "PREntriesNotPostedToGL");
			}
			finally
			{
				dbMyDB.Connection.Close();
			}
			return GLCount;
		}
		#endregion

		#region Delete entries from the journal
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public void deleteJournalEntries()
		{
			SqlCeConnection sConnection = null;

			try
			{
				// Uses a plain SqlCeConnection rather than the data context, so the shared dbMyDB
				// field is left untouched.
				sConnection = new SqlCeConnection(strConnString);
				sConnection.Open();
				// Removes every row of GLJournal with no filter; the affected-row count from
				// ExecuteNonQuery is discarded.
				SqlCeCommand dbCmd = new SqlCeCommand("delete FROM GLJournal", sConnection);
				dbCmd.ExecuteNonQuery();

				// Close sits inside try, so it runs only when the delete succeeds.
				sConnection.Close();
			}

			catch (Exception error)
			{
				MessageBox.Show(error.Message, "deleteJournalEntries");
			}
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public void deleteJournalEntries(string journalStrConn)
		{
			SqlCeConnection sConnection = null;

			try
			{
				// Same delete, run against the database named by the argument.
				sConnection = new SqlCeConnection(journalStrConn);
				sConnection.Open();
				SqlCeCommand dbCmd = new SqlCeCommand("delete FROM GLJournal", sConnection);
				dbCmd.ExecuteNonQuery();

				sConnection.Close();
			}

			catch (Exception error)
			{
				// The caption includes "(string)" so the message box tells this overload apart
				// from the parameterless one.
				MessageBox.Show(error.Message, "deleteJournalEntries(string)");
			}
		}
		#endregion

		#region Delete setup entry from Setup
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public void deleteGLSetupEntry()
		{
			SqlCeConnection sConnection = null;

			try
			{
				sConnection = new SqlCeConnection(strConnString);
				sConnection.Open();
				// No row is deleted: every GLSetup row has NormalCheckingTransfer set to 0.
				SqlCeCommand dbCmd = new SqlCeCommand("update GLSetup set NormalCheckingTransfer = 0", sConnection);
				dbCmd.ExecuteNonQuery();
				sConnection.Close();

			}

			catch (Exception error)
			{
				MessageBox.Show(error.Message, "deleteGLSetupEntry");
			}
		}
		#endregion

		#region Reset PK Recurring Entries
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public void resetPKRecurringEntries()
		{
			SqlCeConnection sConnection = null;

			try
			{
				sConnection = new SqlCeConnection(strConnString);
				sConnection.Open();
				// Only GLMaster rows whose TransactionType is 'G' are reset; other rows keep their
				// LastDataEntryNo.
				SqlCeCommand dbCmd = new SqlCeCommand("update GLMaster set LastDataEntryNo = @a1 WHERE TransactionType = 'G'", sConnection);
				// The value 0 is bound through the @a1 parameter rather than written into the SQL
				// text.
				dbCmd.Parameters.AddWithValue("@a1", 0);
				dbCmd.ExecuteNonQuery();
				sConnection.Close();
			}

			catch (Exception error)
			{
				MessageBox.Show(error.Message, "resetPKRecurringEntries");
			}
		}
		#endregion

		#region Properties

		#region Table Lists
		/// <summary>
		/// Instance lists typed by the vendor and department table classes, reachable from any part
		/// of this partial class.
		/// </summary>
		List<MainVendorTable> vendors;
		List<MainDepartmentsTable> depts;

		#endregion

		#endregion
	}
}
