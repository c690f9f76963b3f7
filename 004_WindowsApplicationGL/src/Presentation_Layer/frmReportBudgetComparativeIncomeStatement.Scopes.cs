/*
 * Nested classes that each pair captured state with predicate or selector methods for filtering
 * ledger master rows, budget rows, chart-of-accounts rows and report rows in the budget
 * comparative income statement. Callers set a scope's public fields, then pass its methods where a
 * Predicate or selector delegate is expected. The methods read those fields when they run, not
 * when the delegate is made, so changing a field later changes later results. Several scopes reach
 * outer state through another scope (groupScope, inventoryScope, entriesScope), and those linked
 * fields must be set before any predicate runs.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;

namespace WindowsApplication_GL.Presentation_Layer
{
	public partial class frmReportBudgetComparativeIncomeStatement : Form
	{
		private sealed partial class SharedLambdas
		{
			/// <summary>
			/// Returns the stored percentage unchanged, with no rounding or recomputation; the same
			/// holds for the other two selectors.
			/// </summary>
			internal decimal SelectActualBudgetVariancePercentage(ReportBudgetComparativeTable x)
			{
				return x.actualBudgetVariancePercentage;
			}

			internal decimal SelectYtdPercentage(ReportBudgetComparativeTable x)
			{
				return x.ytdPercentage;
			}

			internal decimal SelectYtdBudgetVariancePercentage(ReportBudgetComparativeTable x)
			{
				return x.ytdBudgetVariancePercentage;
			}

			/// <summary>
			/// The IsGroupN methods compare only the group id and hold no state, so one instance
			/// can serve every caller.
			/// </summary>
			internal bool IsGroup7(GLGroupChartOfAccountsTable i)
			{
				return i.id == 7;
			}

			internal bool IsGroup8(GLGroupChartOfAccountsTable i)
			{
				return i.id == 8;
			}

			internal bool IsGroup9(GLGroupChartOfAccountsTable i)
			{
				return i.id == 9;
			}

			internal bool IsGroup10(GLGroupChartOfAccountsTable i)
			{
				return i.id == 10;
			}

			internal bool IsGroup11(GLGroupChartOfAccountsTable i)
			{
				return i.id == 11;
			}

			internal bool IsGroup12(GLGroupChartOfAccountsTable i)
			{
				return i.id == 12;
			}
		}

		/// <summary>
		/// The three department tests compare against options.idDept at call time, so options must
		/// be set before any of them runs or a NullReferenceException follows.
		/// </summary>
		private sealed class DepartmentScope
		{
			public ReportOptions options;

			/// <summary>
			/// Nothing in this class assigns or calls the three delegate fields; they only hold
			/// filters alongside the department options.
			/// </summary>
			public Predicate<GLMasterTable> masterFilter;

			public Predicate<BudgetTable> budgetFilter;

			public Predicate<ReportBudgetComparativeTable> entryFilter;

			internal bool MasterMatchesDepartment(GLMasterTable i)
			{
				return i.idDepartment == options.idDept;
			}

			internal bool BudgetMatchesDepartment(BudgetTable i)
			{
				return i.idDept == options.idDept;
			}

			internal bool EntryMatchesDepartment(ReportBudgetComparativeTable i)
			{
				return i.idDept == options.idDept;
			}
		}

		/// <summary>
		/// Applies the same department tests as DepartmentScope, but against its own options, so it
		/// can carry a department id separate from DepartmentScope's.
		/// </summary>
		private sealed class DepartmentScopeYtd
		{
			public ReportOptions options;

			internal bool EntryMatchesDepartment(ReportBudgetComparativeTable i)
			{
				return i.idDept == options.idDept;
			}

			internal bool BudgetMatchesDepartment(BudgetTable i)
			{
				return i.idDept == options.idDept;
			}
		}

		/// <summary>
		/// Both tests use exact float equality, so a chart row matches only when its stored number
		/// is exactly the same value.
		/// </summary>
		private sealed class AccountNumberScope
		{
			public float accountConsolidateThru;

			public float accountNumber;

			internal bool MatchesConsolidateThru(ChartOfAccountsTable i)
			{
				return i.accountNumber == accountConsolidateThru;
			}

			internal bool MatchesAccountNumber(ChartOfAccountsTable i)
			{
				return i.accountNumber == accountNumber;
			}
		}

		private sealed class AccountScope
		{
			public ChartOfAccountsTable acct;

			internal bool EntryMatchesAccount(ReportBudgetComparativeTable i)
			{
				return i.accountNumber == acct.accountNumber;
			}
		}

		/// <summary>
		/// The first three methods apply an identical test, so they return the same result for the
		/// same fields; only the department variant also checks idDept.
		/// </summary>
		private sealed class MasterYearScope
		{
			public int year;

			public long idCoa;

			public long idDept;

			internal bool MatchesYearAndAccount(GLMasterTable i)
			{
				return i.beginningYear == year && i.idChartOfAccounts == idCoa;
			}

			internal bool MatchesYearAndAccountPrior(GLMasterTable i)
			{
				return i.beginningYear == year && i.idChartOfAccounts == idCoa;
			}

			internal bool MatchesYearAndAccountCurrent(GLMasterTable i)
			{
				return i.beginningYear == year && i.idChartOfAccounts == idCoa;
			}

			internal bool MatchesYearAccountAndDepartment(GLMasterTable i)
			{
				return i.beginningYear == year && i.idChartOfAccounts == idCoa && i.idDepartment == idDept;
			}
		}

		/// <summary>
		/// The range is inclusive at both ends. With coa 4000 and consolidate-thru 4999, accounts
		/// 4000, 4500 and 4999 match and 5000 does not. If consolidate-thru is below the account
		/// number, nothing matches.
		/// </summary>
		private sealed class ConsolidatedAccountScope
		{
			public ChartOfAccountsTable coa;

			internal bool IsInConsolidatedRange(ChartOfAccountsTable i)
			{
				return i.accountNumber >= coa.accountNumber && i.accountNumber <= coa.accountConsolidateThru;
			}
		}

		/// <summary>
		/// Applies the same inclusive consolidation range to report rows instead of chart rows.
		/// </summary>
		private sealed class ConsolidatedEntryScope
		{
			public ChartOfAccountsTable coa;

			internal bool IsInConsolidatedRange(ReportBudgetComparativeTable i)
			{
				return i.accountNumber >= coa.accountNumber && i.accountNumber <= coa.accountConsolidateThru;
			}
		}

		private sealed class DateAndAccountRangeScope
		{
			public ReportOptions options;

			/// <summary>
			/// Returns false if the entry date, start date or end date is null. Otherwise all four
			/// bounds are inclusive. For Jan 1 to Jan 31 and accounts 4000 to 4999, a Jan 31 entry
			/// on 4999 passes, while a Feb 1 entry fails.
			/// </summary>
			internal bool IsInDateAndAccountRange(ReportBudgetComparativeTable i)
			{
				DateTime? entryDate;
				DateTime? startDate;
				if ((entryDate = i.entryDate) != null && (startDate = options.startDate) != null)
				{
					DateTime valueOrDefault = entryDate.GetValueOrDefault();
					DateTime valueOrDefault2 = startDate.GetValueOrDefault();
					if (valueOrDefault >= valueOrDefault2)
					{
						entryDate = i.entryDate;
						startDate = options.endDate;
						if (entryDate.HasValue && startDate.HasValue)
						{
							DateTime valueOrDefault3 = entryDate.GetValueOrDefault();
							DateTime valueOrDefault4 = startDate.GetValueOrDefault();
							if (valueOrDefault3 <= valueOrDefault4 && i.accountNumber >= options.startAccountNumber)
							{
								return i.accountNumber <= options.endAccountNumber;
							}
							return false;
						}
					}
				}
				return false;
			}
		}

		/// <summary>
		/// Checks only the account range and never the entry date; both ends are inclusive.
		/// </summary>
		private sealed class AccountRangeScope
		{
			public ReportOptions options;

			internal bool IsInAccountRange(ReportBudgetComparativeTable i)
			{
				return i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber;
			}
		}

		private sealed class BudgetAccountScope
		{
			public long idCoa;

			public ReportOptions options;

			/// <summary>
			/// Rows with month 0 are excluded, which are the rows the annual-budget tests below
			/// select. The year is not checked, so monthly rows from every year match.
			/// </summary>
			internal bool IsMonthlyBudget(BudgetTable i)
			{
				return i.idCoa == idCoa && i.month != 0;
			}

			internal bool IsMonthlyDepartmentBudget(BudgetTable i)
			{
				return i.idCoa == idCoa && i.idDept == options.idDept && i.month != 0;
			}

			internal bool IsInMonthRange(BudgetTable i)
			{
				// Reading .Value throws InvalidOperationException when startDate or endDate is
				// null. Only the month is compared, so a range that crosses a year end, such as
				// November to February, matches months 11 to 12 and 1 to 2.
				int startMonth = options.startDate.Value.Month;
				int endMonth = options.endDate.Value.Month;
				// Rows with month 0 never match. In this branch, startMonth is at least 1. In the
				// wrap branch below, the month != 0 guard keeps them out. For March to May, months
				// 3, 4 and 5 match; for November to February, months 11, 12, 1 and 2 match.
				if (startMonth <= endMonth)
				{
					return i.month >= startMonth && i.month <= endMonth;
				}
				return i.month >= startMonth || (i.month != 0 && i.month <= endMonth);
			}
		}

		/// <summary>
		/// Matches rows whose month and year both equal copyOfDate's. Nothing here assigns or calls
		/// monthFilter.
		/// </summary>
		private sealed class BudgetMonthScope
		{
			public DateTime copyOfDate;

			public Predicate<BudgetTable> monthFilter;

			internal bool MatchesMonth(BudgetTable i)
			{
				return i.month == copyOfDate.Month && i.year == copyOfDate.Year;
			}
		}

		/// <summary>
		/// Matches every row for the account in the year, including month 0 rows, because the month
		/// is not checked.
		/// </summary>
		private sealed class BudgetYearScope
		{
			public long idCoa;

			public int year;

			internal bool MatchesAccountAndYear(BudgetTable i)
			{
				return i.idCoa == idCoa && i.year == year;
			}
		}

		/// <summary>
		/// Its options are read through ConsolidatedBudgetScope.groupScope, so they must be set
		/// before those budget tests run.
		/// </summary>
		private sealed class ConsolidatedGroupScope
		{
			public ChartOfAccountsTable coa;

			public ReportOptions options;

			internal bool IsInConsolidatedRange(ChartOfAccountsTable i)
			{
				return i.accountNumber >= coa.accountNumber && i.accountNumber <= coa.accountConsolidateThru;
			}
		}

		private sealed class ConsolidatedBudgetScope
		{
			public ChartOfAccountsTable account;

			public ConsolidatedGroupScope groupScope;

			/// <summary>
			/// Compares the budget's idCoa with account.id, not the account number. The month is
			/// not checked. Reading endDate.Value throws if groupScope, its options or endDate is
			/// null.
			/// </summary>
			internal bool MatchesEndYear(BudgetTable i)
			{
				return i.idCoa == account.id && i.year == groupScope.options.endDate.Value.Year;
			}

			internal bool MatchesStartYear(BudgetTable i)
			{
				return i.idCoa == account.id && i.year == groupScope.options.startDate.Value.Year;
			}
		}

		/// <summary>
		/// Applies the same inclusive range as ConsolidatedAccountScope.
		/// </summary>
		private sealed class ConsolidatedRangeScope
		{
			public ChartOfAccountsTable coa;

			internal bool IsInConsolidatedRange(ChartOfAccountsTable i)
			{
				return i.accountNumber >= coa.accountNumber && i.accountNumber <= coa.accountConsolidateThru;
			}
		}

		private sealed class ConsolidatedRangeTotalScope
		{
			public ChartOfAccountsTable coa;

			internal bool IsInConsolidatedRange(ChartOfAccountsTable i)
			{
				return i.accountNumber >= coa.accountNumber && i.accountNumber <= coa.accountConsolidateThru;
			}
		}

		/// <summary>
		/// acctGroup is indexed by AccountGroupIndexScope. ytdOptions supplies the start year for
		/// its year-to-date annual test.
		/// </summary>
		private sealed class AccountGroupScope
		{
			public ReportOptions options;

			public List<ChartOfAccountsTable> acctGroup;

			public ReportOptions ytdOptions;

			internal bool IsInAccountRange(ChartOfAccountsTable i)
			{
				return i.accountNumber >= options.startAccountNumber && i.accountNumber <= options.endAccountNumber;
			}
		}

		private sealed class AccountGroupIndexScope
		{
			/// <summary>
			/// acctGroup[index] is read each time a predicate runs, so index must be in range then.
			/// Changing index after making a delegate changes which account it tests.
			/// </summary>
			public int index;

			public AccountGroupScope groupScope;

			internal bool IsAnnualBudgetForEndYear(BudgetTable i)
			{
				// Selects only month 0 rows for the account in the year of options.endDate; a null
				// endDate throws.
				return i.idCoa == groupScope.acctGroup[index].id && i.year == groupScope.options.endDate.Value.Year && i.month == 0;
			}

			internal bool IsAnnualBudgetForYtdStartYear(BudgetTable i)
			{
				// Identical except that the year comes from ytdOptions.startDate instead of
				// options.endDate.
				return i.idCoa == groupScope.acctGroup[index].id && i.year == groupScope.ytdOptions.startDate.Value.Year && i.month == 0;
			}
		}

		private sealed class InventoryScope
		{
			public DateTime inventoryStartDate;

			public ChartOfAccountsTable inventoryInfo;

			public ReportOptions options;

			/// <summary>
			/// Accepts entry dates from inventoryStartDate through options.endDate, both inclusive.
			/// Because both account bounds equal the inventory account number, only that exact
			/// account passes; with 1300, only 1300 passes.
			/// </summary>
			internal bool IsBeginningInventoryEntry(ReportBudgetComparativeTable i)
			{
				DateTime? entryDate;
				DateTime? endDate;
				if ((entryDate = i.entryDate).HasValue && entryDate.GetValueOrDefault() >= inventoryStartDate)
				{
					entryDate = i.entryDate;
					endDate = options.endDate;
					if (entryDate.HasValue && endDate.HasValue)
					{
						DateTime valueOrDefault = entryDate.GetValueOrDefault();
						DateTime valueOrDefault2 = endDate.GetValueOrDefault();
						if (valueOrDefault <= valueOrDefault2 && i.accountNumber >= inventoryInfo.accountNumber)
						{
							return i.accountNumber <= inventoryInfo.accountNumber;
						}
						return false;
					}
				}
				return false;
			}
		}

		private sealed class InventoryEndScope
		{
			public DateTime inventoryEndDate;

			public InventoryScope inventoryScope;

			/// <summary>
			/// Same as the beginning test, except the upper date bound is inventoryEndDate instead
			/// of options.endDate. The start date and account come through inventoryScope, which
			/// must be set.
			/// </summary>
			internal bool IsEndingInventoryEntry(ReportBudgetComparativeTable i)
			{
				DateTime? entryDate;
				DateTime valueOrDefault;
				if ((entryDate = i.entryDate).HasValue && entryDate.GetValueOrDefault() >= inventoryScope.inventoryStartDate)
				{
					entryDate = i.entryDate;
					valueOrDefault = inventoryEndDate;
					if (entryDate.HasValue)
					{
						if (entryDate.GetValueOrDefault() <= valueOrDefault && i.accountNumber >= inventoryScope.inventoryInfo.accountNumber)
						{
							return i.accountNumber <= inventoryScope.inventoryInfo.accountNumber;
						}
						return false;
					}
				}
				return false;
			}
		}

		private sealed class EndInventoryScope
		{
			public ChartOfAccountsTable endInventory;

			internal bool MatchesEndInventoryName(ReportBudgetComparativeTable i)
			{
				// Only the row's name is trimmed, and the comparison is ordinal and
				// case-sensitive. A row named " Inventory " matches "Inventory", but it would not
				// match an endInventory name that keeps a trailing space.
				return i.accountName.Trim() == endInventory.accountName;
			}
		}

		private sealed class AccountEntriesScope
		{
			public List<ReportBudgetComparativeTable> accountEntries;
		}

		/// <summary>
		/// Reads accountEntries[i] when each test runs, so i must be a valid index into
		/// entriesScope.accountEntries at that moment.
		/// </summary>
		private sealed class AccountEntryIndexScope
		{
			public int i;

			public AccountEntriesScope entriesScope;

			internal bool IsHeaderOfEntry(GLGroupChartOfAccountsTable x)
			{
				return x.headerAccount == entriesScope.accountEntries[i].accountNumber;
			}
		}

		private sealed class SubHeaderRangeScope
		{
			public GLGroupChartOfAccountsTable rangeSubHeaderAccount;

			internal bool IsInSubHeaderRange(ReportBudgetComparativeTable x)
			{
				// Both bounds are exclusive, so the header and total accounts themselves are left
				// out. With header 4000 and total 4999, accounts 4001 to 4998 match.
				return x.accountNumber > rangeSubHeaderAccount.headerAccount && x.accountNumber < rangeSubHeaderAccount.totalAccount;
			}
		}

		private sealed class MainDepartmentScope
		{
			public ReportOptions options;

			/// <summary>
			/// Compares the department row's id with options.idDept, which is read when the test
			/// runs.
			/// </summary>
			internal bool MatchesDepartment(MainDepartmentsTable i)
			{
				return i.id == options.idDept;
			}
		}
	}
}
